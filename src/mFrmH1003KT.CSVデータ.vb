Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

#Region "fncSetData（表示データの編集）"
    ''' <summary>
    ''' Builds the single CSV line numbered intLine from Row. The row must carry every column the
    ''' chosen case reads, because indexing a DataRow by a missing column name throws. Values
    ''' outside 1 to 21 match no case and come back as Nothing, not as an empty line.
    ''' </summary>
    Private Function fncSetData(ByVal Row As DataRow, ByVal intLine As Integer) As String
        ' Stays Nothing unless a Case assigns it, which is why unknown intLine values return
        ' Nothing rather than an empty string.
        Dim strData As String = Nothing

        ' The cases follow the report's vertical layout: a section title, then its metric rows.
        ' The case number is therefore also the row's position in the output.
        Select Case intLine
            ' Section title lines contain no comma, so each occupies a single CSV field, while
            ' data lines carry a label plus thirteen values.
            Case 1
                '全売上
                strData = "全売上"
            ' Raw values are copied with ToString and no number format, so a DBNull cell becomes
            ' an empty field rather than 0. Example: ALL_URKEI_12 = 1500 and ALL_URKEI_TOTAL =
            ' 18000 produce "  売上金額,1500,…,18000".
            Case 2
                ' The label keeps its leading spaces so it reads as indented under the section
                ' title. The fields then run from column 12 down to 01, with TOTAL last.
                strData = "  売上金額,"
                strData &= Row("ALL_URKEI_12").ToString & ","
                strData &= Row("ALL_URKEI_11").ToString & ","
                strData &= Row("ALL_URKEI_10").ToString & ","
                strData &= Row("ALL_URKEI_09").ToString & ","
                strData &= Row("ALL_URKEI_08").ToString & ","
                strData &= Row("ALL_URKEI_07").ToString & ","
                strData &= Row("ALL_URKEI_06").ToString & ","
                strData &= Row("ALL_URKEI_05").ToString & ","
                strData &= Row("ALL_URKEI_04").ToString & ","
                strData &= Row("ALL_URKEI_03").ToString & ","
                strData &= Row("ALL_URKEI_02").ToString & ","
                strData &= Row("ALL_URKEI_01").ToString & ","
                ' The TOTAL field is read from the row, not summed from the twelve monthly
                ' columns, so the line shows whatever total the source holds.
                strData &= Row("ALL_URKEI_TOTAL").ToString
            ' Item counts for the ALL_ group use the same column order, so each field sits in the
            ' same position as in the amount row above.
            Case 3
                strData = "  売上点数,"
                strData &= Row("ALL_KOSU_12").ToString & ","
                strData &= Row("ALL_KOSU_11").ToString & ","
                strData &= Row("ALL_KOSU_10").ToString & ","
                strData &= Row("ALL_KOSU_09").ToString & ","
                strData &= Row("ALL_KOSU_08").ToString & ","
                strData &= Row("ALL_KOSU_07").ToString & ","
                strData &= Row("ALL_KOSU_06").ToString & ","
                strData &= Row("ALL_KOSU_05").ToString & ","
                strData &= Row("ALL_KOSU_04").ToString & ","
                strData &= Row("ALL_KOSU_03").ToString & ","
                strData &= Row("ALL_KOSU_02").ToString & ","
                strData &= Row("ALL_KOSU_01").ToString & ","
                strData &= Row("ALL_KOSU_TOTAL").ToString
            ' Customer counts close the ALL_ block. No share or per-unit rows are produced for
            ' this group, unlike the MEM_ block.
            Case 4
                strData = "  売上客数,"
                strData &= Row("ALL_KSUU_12").ToString & ","
                strData &= Row("ALL_KSUU_11").ToString & ","
                strData &= Row("ALL_KSUU_10").ToString & ","
                strData &= Row("ALL_KSUU_09").ToString & ","
                strData &= Row("ALL_KSUU_08").ToString & ","
                strData &= Row("ALL_KSUU_07").ToString & ","
                strData &= Row("ALL_KSUU_06").ToString & ","
                strData &= Row("ALL_KSUU_05").ToString & ","
                strData &= Row("ALL_KSUU_04").ToString & ","
                strData &= Row("ALL_KSUU_03").ToString & ","
                strData &= Row("ALL_KSUU_02").ToString & ","
                strData &= Row("ALL_KSUU_01").ToString & ","
                strData &= Row("ALL_KSUU_TOTAL").ToString
            ' The member section starts here. It is the only block with share rows (cases 7, 9 and
            ' 11), and it also has per-unit rows.
            Case 5
                '会員売上
                strData = "会員売上"
            ' This has the same layout as case 2 but reads the MEM_ columns. Cases 7, 12 and 13
            ' divide these same amounts, so a renamed column must be changed in all four places.
            Case 6
                strData = "  売上金額,"
                strData &= Row("MEM_URKEI_12").ToString & ","
                strData &= Row("MEM_URKEI_11").ToString & ","
                strData &= Row("MEM_URKEI_10").ToString & ","
                strData &= Row("MEM_URKEI_09").ToString & ","
                strData &= Row("MEM_URKEI_08").ToString & ","
                strData &= Row("MEM_URKEI_07").ToString & ","
                strData &= Row("MEM_URKEI_06").ToString & ","
                strData &= Row("MEM_URKEI_05").ToString & ","
                strData &= Row("MEM_URKEI_04").ToString & ","
                strData &= Row("MEM_URKEI_03").ToString & ","
                strData &= Row("MEM_URKEI_02").ToString & ","
                strData &= Row("MEM_URKEI_01").ToString & ","
                strData &= Row("MEM_URKEI_TOTAL").ToString
            ' Share row for member amounts. Each month is divided by MEM_URKEI_TOTAL, so the
            ' figures are relative to the row's own total, not to the ALL_ figures.
            Case 7
                strData = "    構成比,"
                ' The total is tested once for the whole row. A zero total would make every
                ' Decimal division below throw DivideByZeroException, so the whole line is written
                ' as fixed zero text instead. CDec on a DBNull value throws rather than giving
                ' zero, so this check also needs the column to hold a number.
                If CDec(Row("MEM_URKEI_TOTAL")) = 0 Then
                    '0割りエラーはスキップ
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                Else
                    ' The "#0.00%" format multiplies by 100 and keeps two decimals. For example,
                    ' MEM_URKEI_12 = 250 and MEM_URKEI_TOTAL = 1000 give 0.25, written as
                    ' "25.00%".
                    strData &= Format(CDec(Row("MEM_URKEI_12")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_URKEI_11")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_URKEI_10")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_URKEI_09")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_URKEI_08")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_URKEI_07")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_URKEI_06")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_URKEI_05")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_URKEI_04")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_URKEI_03")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_URKEI_02")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_URKEI_01")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%") & ","
                    ' The TOTAL column is divided by itself, so it prints "100.00%" whenever this
                    ' branch runs.
                    strData &= Format(CDec(Row("MEM_URKEI_TOTAL")) / CDec(Row("MEM_URKEI_TOTAL")), "#0.00%")
                End If
            ' Member item counts. Cases 9 and 12 both divide by these columns, so a change of
            ' column name here must be mirrored there.
            Case 8
                strData = "  売上点数,"
                strData &= Row("MEM_KOSU_12").ToString & ","
                strData &= Row("MEM_KOSU_11").ToString & ","
                strData &= Row("MEM_KOSU_10").ToString & ","
                strData &= Row("MEM_KOSU_09").ToString & ","
                strData &= Row("MEM_KOSU_08").ToString & ","
                strData &= Row("MEM_KOSU_07").ToString & ","
                strData &= Row("MEM_KOSU_06").ToString & ","
                strData &= Row("MEM_KOSU_05").ToString & ","
                strData &= Row("MEM_KOSU_04").ToString & ","
                strData &= Row("MEM_KOSU_03").ToString & ","
                strData &= Row("MEM_KOSU_02").ToString & ","
                strData &= Row("MEM_KOSU_01").ToString & ","
                strData &= Row("MEM_KOSU_TOTAL").ToString
            ' Share of member item counts per month against MEM_KOSU_TOTAL, guarded the same way
            ' as case 7.
            Case 9
                strData = "    構成比,"
                ' Only the total is checked. A zero MEM_KOSU_TOTAL therefore yields thirteen
                ' "0.00%" fields whatever the monthly counts hold.
                If CDec(Row("MEM_KOSU_TOTAL")) = 0 Then
                    '0割りエラーはスキップ
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                Else
                    ' Example: MEM_KOSU_11 = 3 and MEM_KOSU_TOTAL = 8 give the quotient 0.375,
                    ' which becomes "37.50%".
                    strData &= Format(CDec(Row("MEM_KOSU_12")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_11")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_10")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_09")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_08")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_07")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_06")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_05")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_04")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_03")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_02")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_01")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KOSU_TOTAL")) / CDec(Row("MEM_KOSU_TOTAL")), "#0.00%")
                End If
            ' Member customer counts feed both the share row in case 11 and the per-customer row
            ' in case 13.
            Case 10
                strData = "  売上客数,"
                strData &= Row("MEM_KSUU_12").ToString & ","
                strData &= Row("MEM_KSUU_11").ToString & ","
                strData &= Row("MEM_KSUU_10").ToString & ","
                strData &= Row("MEM_KSUU_09").ToString & ","
                strData &= Row("MEM_KSUU_08").ToString & ","
                strData &= Row("MEM_KSUU_07").ToString & ","
                strData &= Row("MEM_KSUU_06").ToString & ","
                strData &= Row("MEM_KSUU_05").ToString & ","
                strData &= Row("MEM_KSUU_04").ToString & ","
                strData &= Row("MEM_KSUU_03").ToString & ","
                strData &= Row("MEM_KSUU_02").ToString & ","
                strData &= Row("MEM_KSUU_01").ToString & ","
                strData &= Row("MEM_KSUU_TOTAL").ToString
            ' Share of member customers per month against MEM_KSUU_TOTAL, following the same
            ' pattern as cases 7 and 9.
            Case 11
                strData = "    構成比,"
                ' Same whole-row guard as case 7, applied here to MEM_KSUU_TOTAL.
                If CDec(Row("MEM_KSUU_TOTAL")) = 0 Then
                    '0割りエラーはスキップ
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                    strData &= "0.00%,"
                Else
                    ' Example: MEM_KSUU_12 = 1 and MEM_KSUU_TOTAL = 3 give 0.3333…, which the
                    ' format rounds to "33.33%".
                    strData &= Format(CDec(Row("MEM_KSUU_12")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_11")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_10")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_09")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_08")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_07")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_06")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_05")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_04")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_03")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_02")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_01")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%") & ","
                    strData &= Format(CDec(Row("MEM_KSUU_TOTAL")) / CDec(Row("MEM_KSUU_TOTAL")), "#0.00%")
                End If
            ' Average unit price per column: sales amount divided by item count for the same
            ' month. Unlike the share rows, each column is guarded separately, because each has
            ' its own divisor.
            Case 12
                strData = "  平均単価,"
                ' A month with no items writes "0" while its neighbours are still computed.
                ' Without this check the Decimal division would throw and abort the whole line.
                If CDec(Row("MEM_KOSU_12")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    ' The "#0" format rounds to a whole number with no decimals. For example,
                    ' MEM_URKEI_12 = 1000 and MEM_KOSU_12 = 3 give 333.33…, printed as "333".
                    strData &= Format(CDec(Row("MEM_URKEI_12")) / CDec(Row("MEM_KOSU_12")), "#0") & ","
                End If
                If CDec(Row("MEM_KOSU_11")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_11")) / CDec(Row("MEM_KOSU_11")), "#0") & ","
                End If
                If CDec(Row("MEM_KOSU_10")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_10")) / CDec(Row("MEM_KOSU_10")), "#0") & ","
                End If
                If CDec(Row("MEM_KOSU_09")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_09")) / CDec(Row("MEM_KOSU_09")), "#0") & ","
                End If
                If CDec(Row("MEM_KOSU_08")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_08")) / CDec(Row("MEM_KOSU_08")), "#0") & ","
                End If
                If CDec(Row("MEM_KOSU_07")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_07")) / CDec(Row("MEM_KOSU_07")), "#0") & ","
                End If
                If CDec(Row("MEM_KOSU_06")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_06")) / CDec(Row("MEM_KOSU_06")), "#0") & ","
                End If
                If CDec(Row("MEM_KOSU_05")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_05")) / CDec(Row("MEM_KOSU_05")), "#0") & ","
                End If
                If CDec(Row("MEM_KOSU_04")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_04")) / CDec(Row("MEM_KOSU_04")), "#0") & ","
                End If
                If CDec(Row("MEM_KOSU_03")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_03")) / CDec(Row("MEM_KOSU_03")), "#0") & ","
                End If
                If CDec(Row("MEM_KOSU_02")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_02")) / CDec(Row("MEM_KOSU_02")), "#0") & ","
                End If
                If CDec(Row("MEM_KOSU_01")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_01")) / CDec(Row("MEM_KOSU_01")), "#0") & ","
                End If
                ' The TOTAL field is the ratio of the totals, not the mean of the monthly ratios.
                ' If the totals are the sums of the months, amounts 100 and 900 over counts 1 and
                ' 3 give monthly 100 and 300 but a total of 1000 / 4 = 250.
                If CDec(Row("MEM_KOSU_TOTAL")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_TOTAL")) / CDec(Row("MEM_KOSU_TOTAL")), "#0")
                End If
            ' Per-customer spend: sales amount divided by customer count for each month, with each
            ' column guarded on its own divisor.
            Case 13
                strData = "  客単価,"
                ' A month with zero customers prints "0" instead of dividing, so the other months
                ' still get their figures.
                If CDec(Row("MEM_KSUU_12")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    ' Example: MEM_URKEI_12 = 5000 and MEM_KSUU_12 = 4 give 1250, printed as
                    ' "1250".
                    strData &= Format(CDec(Row("MEM_URKEI_12")) / CDec(Row("MEM_KSUU_12")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_11")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_11")) / CDec(Row("MEM_KSUU_11")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_10")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_10")) / CDec(Row("MEM_KSUU_10")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_09")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_09")) / CDec(Row("MEM_KSUU_09")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_08")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_08")) / CDec(Row("MEM_KSUU_08")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_07")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_07")) / CDec(Row("MEM_KSUU_07")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_06")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_06")) / CDec(Row("MEM_KSUU_06")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_05")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_05")) / CDec(Row("MEM_KSUU_05")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_04")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_04")) / CDec(Row("MEM_KSUU_04")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_03")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_03")) / CDec(Row("MEM_KSUU_03")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_02")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_02")) / CDec(Row("MEM_KSUU_02")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_01")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_01")) / CDec(Row("MEM_KSUU_01")), "#0") & ","
                End If
                If CDec(Row("MEM_KSUU_TOTAL")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("MEM_URKEI_TOTAL")) / CDec(Row("MEM_KSUU_TOTAL")), "#0") & ","
                End If
            ' Non-member section. It has the same amount, count and customer rows as the member
            ' block, then per-unit rows, but no share rows. Its output is therefore six lines,
            ' against nine for members.
            Case 14
                '非会員売上
                strData = "非会員売上"
            ' NOM_ amount row. Cases 18 and 19 divide these same columns.
            Case 15
                strData = "  売上金額,"
                strData &= Row("NOM_URKEI_12").ToString & ","
                strData &= Row("NOM_URKEI_11").ToString & ","
                strData &= Row("NOM_URKEI_10").ToString & ","
                strData &= Row("NOM_URKEI_09").ToString & ","
                strData &= Row("NOM_URKEI_08").ToString & ","
                strData &= Row("NOM_URKEI_07").ToString & ","
                strData &= Row("NOM_URKEI_06").ToString & ","
                strData &= Row("NOM_URKEI_05").ToString & ","
                strData &= Row("NOM_URKEI_04").ToString & ","
                strData &= Row("NOM_URKEI_03").ToString & ","
                strData &= Row("NOM_URKEI_02").ToString & ","
                strData &= Row("NOM_URKEI_01").ToString & ","
                strData &= Row("NOM_URKEI_TOTAL").ToString
            ' NOM_ item counts, which are the divisors for case 18.
            Case 16
                strData = "  売上点数,"
                strData &= Row("NOM_KOSU_12").ToString & ","
                strData &= Row("NOM_KOSU_11").ToString & ","
                strData &= Row("NOM_KOSU_10").ToString & ","
                strData &= Row("NOM_KOSU_09").ToString & ","
                strData &= Row("NOM_KOSU_08").ToString & ","
                strData &= Row("NOM_KOSU_07").ToString & ","
                strData &= Row("NOM_KOSU_06").ToString & ","
                strData &= Row("NOM_KOSU_05").ToString & ","
                strData &= Row("NOM_KOSU_04").ToString & ","
                strData &= Row("NOM_KOSU_03").ToString & ","
                strData &= Row("NOM_KOSU_02").ToString & ","
                strData &= Row("NOM_KOSU_01").ToString & ","
                strData &= Row("NOM_KOSU_TOTAL").ToString
            ' NOM_ customer counts, which are the divisors for case 19.
            Case 17
                strData = "  売上客数,"
                strData &= Row("NOM_KSUU_12").ToString & ","
                strData &= Row("NOM_KSUU_11").ToString & ","
                strData &= Row("NOM_KSUU_10").ToString & ","
                strData &= Row("NOM_KSUU_09").ToString & ","
                strData &= Row("NOM_KSUU_08").ToString & ","
                strData &= Row("NOM_KSUU_07").ToString & ","
                strData &= Row("NOM_KSUU_06").ToString & ","
                strData &= Row("NOM_KSUU_05").ToString & ","
                strData &= Row("NOM_KSUU_04").ToString & ","
                strData &= Row("NOM_KSUU_03").ToString & ","
                strData &= Row("NOM_KSUU_02").ToString & ","
                strData &= Row("NOM_KSUU_01").ToString & ","
                strData &= Row("NOM_KSUU_TOTAL").ToString
            ' Average unit price for the NOM_ group, built like case 12 from NOM_URKEI over
            ' NOM_KOSU with one guard per column.
            Case 18
                strData = "  平均単価,"
                ' Each guard converts with CDec first, so a DBNull count throws here rather than
                ' being treated as zero.
                If CDec(Row("NOM_KOSU_12")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_12")) / CDec(Row("NOM_KOSU_12")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_11")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_11")) / CDec(Row("NOM_KOSU_11")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_10")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_10")) / CDec(Row("NOM_KOSU_10")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_09")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_09")) / CDec(Row("NOM_KOSU_09")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_08")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_08")) / CDec(Row("NOM_KOSU_08")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_07")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_07")) / CDec(Row("NOM_KOSU_07")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_06")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_06")) / CDec(Row("NOM_KOSU_06")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_05")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_05")) / CDec(Row("NOM_KOSU_05")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_04")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_04")) / CDec(Row("NOM_KOSU_04")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_03")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_03")) / CDec(Row("NOM_KOSU_03")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_02")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_02")) / CDec(Row("NOM_KOSU_02")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_01")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_01")) / CDec(Row("NOM_KOSU_01")), "#0") & ","
                End If
                If CDec(Row("NOM_KOSU_TOTAL")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    ' Example for the TOTAL field: NOM_URKEI_TOTAL = 7000 and NOM_KOSU_TOTAL = 8
                    ' give 875.
                    strData &= Format(CDec(Row("NOM_URKEI_TOTAL")) / CDec(Row("NOM_KOSU_TOTAL")), "#0")
                End If
            ' Per-customer spend for the NOM_ group, mirroring case 13 with NOM_KSUU as the
            ' divisor.
            Case 19
                strData = "  客単価,"
                If CDec(Row("NOM_KSUU_12")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    ' Example: NOM_URKEI_12 = 2500 and NOM_KSUU_12 = 6 give 416.66…, which the
                    ' "#0" format rounds to "417".
                    strData &= Format(CDec(Row("NOM_URKEI_12")) / CDec(Row("NOM_KSUU_12")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_11")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_11")) / CDec(Row("NOM_KSUU_11")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_10")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_10")) / CDec(Row("NOM_KSUU_10")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_09")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_09")) / CDec(Row("NOM_KSUU_09")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_08")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_08")) / CDec(Row("NOM_KSUU_08")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_07")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_07")) / CDec(Row("NOM_KSUU_07")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_06")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_06")) / CDec(Row("NOM_KSUU_06")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_05")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_05")) / CDec(Row("NOM_KSUU_05")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_04")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_04")) / CDec(Row("NOM_KSUU_04")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_03")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_03")) / CDec(Row("NOM_KSUU_03")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_02")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_02")) / CDec(Row("NOM_KSUU_02")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_01")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_01")) / CDec(Row("NOM_KSUU_01")), "#0") & ","
                End If
                If CDec(Row("NOM_KSUU_TOTAL")) = 0 Then
                    strData &= "0" & ","         '0割りエラーはスキップ
                Else
                    strData &= Format(CDec(Row("NOM_URKEI_TOTAL")) / CDec(Row("NOM_KSUU_TOTAL")), "#0")
                End If
            ' Member-count lines are top-level rows with no section title and no indent. Their
            ' values are copied as text, like the raw rows above.
            Case 20
                strData = "登録会員数,"
                ' Uses the same order as every other line, from column 12 down, so these fields
                ' line up with the fields of the other lines.
                strData &= Row("MEMSUU_12").ToString & ","
                strData &= Row("MEMSUU_11").ToString & ","
                strData &= Row("MEMSUU_10").ToString & ","
                strData &= Row("MEMSUU_09").ToString & ","
                strData &= Row("MEMSUU_08").ToString & ","
                strData &= Row("MEMSUU_07").ToString & ","
                strData &= Row("MEMSUU_06").ToString & ","
                strData &= Row("MEMSUU_05").ToString & ","
                strData &= Row("MEMSUU_04").ToString & ","
                strData &= Row("MEMSUU_03").ToString & ","
                strData &= Row("MEMSUU_02").ToString & ","
                strData &= Row("MEMSUU_01").ToString & ","
                strData &= Row("MEMSUU_TOTAL").ToString & ","
            ' New-member counts, read from the NEWMEM_ columns in the same order. This is the last
            ' case, so 21 is the highest intLine that returns text.
            Case 21
                strData = "新規会員数,"
                strData &= Row("NEWMEM_12").ToString & ","
                strData &= Row("NEWMEM_11").ToString & ","
                strData &= Row("NEWMEM_10").ToString & ","
                strData &= Row("NEWMEM_09").ToString & ","
                strData &= Row("NEWMEM_08").ToString & ","
                strData &= Row("NEWMEM_07").ToString & ","
                strData &= Row("NEWMEM_06").ToString & ","
                strData &= Row("NEWMEM_05").ToString & ","
                strData &= Row("NEWMEM_04").ToString & ","
                strData &= Row("NEWMEM_03").ToString & ","
                strData &= Row("NEWMEM_02").ToString & ","
                strData &= Row("NEWMEM_01").ToString & ","
                strData &= Row("NEWMEM_TOTAL").ToString & ","
        End Select

        ' Returns the built line, or Nothing if intLine matched no case. No line terminator is
        ' appended, so whoever writes the line adds one.
        Return strData
    End Function
#End Region

End Class
