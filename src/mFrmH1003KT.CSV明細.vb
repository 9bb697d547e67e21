' Writes the store rows of gdtbSelectKMF to CSV and reports progress on CntFP as it goes. Each row
' gets a store code-and-name prefix and becomes 21 lines, one per column number passed to
' fncSetData. The function returns False and stops at the first failed write.
Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    'CSV出力（シート集計用）
    Private Function fncCSV_Write_Item() As Boolean

        Dim sWork As String = Nothing

        Dim drWork As DataRow       '項目名取得用
        Dim ru_cnt As Integer = 0   '更新件数用件数
        Dim intRetuCnt As Integer
        Dim TENPO As String

        '全行を対象
        CntFP.mcntFPintPbar(0) = gdtbSelectKMF.Rows.Count
        ' The progress bar's maximum is the row count and its current value starts at 0.
        CntFP.mcntFPintPbar(1) = ru_cnt

        fncCSV_Write_Item = True

        For Each drWork In gdtbSelectKMF.Rows

            '更新件数更新
            ru_cnt += 1

            'プログレスバーに処理行数設定
            CntFP.mcntFPintPbar(1) = ru_cnt
            CntFP.cntsubFP_Disp(6)


            'データ設定
            TENPO = Nothing

            ' Store code 99999 marks the totals row, so its prefix is an empty code field followed
            ' by the label, giving ",店舗合計,".
            If CInt(drWork("TENPO")) = 99999 Then

                TENPO = TENPO & ","
                TENPO = TENPO & "店舗合計,"


            Else
                TENPO = TENPO & drWork("TENPO").ToString & ","
                ' When the store name is blank, the text of message 87 is used instead. If that
                ' message cannot be fetched, no name field is added.
                If fncTenpo_Nm_Get(CInt(drWork("TENPO"))) = "" Then
                    With gobjCommDB
                        If .FncGET_MSG(87, 87) Then
                            TENPO = TENPO & .mstrMsg_1 & ","
                        End If
                    End With

                Else
                    TENPO = TENPO & fncTenpo_Nm_Get(CInt(drWork("TENPO"))) & ","

                End If
            End If

            ' Every line from one row starts with the same store prefix, and only the column
            ' number 1 to 21 varies.
            For intRetuCnt = 1 To 21 Step 1
                sWork = TENPO & fncSetData(drWork, intRetuCnt)

                If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, sWork) Then
                    '成功した場合

                Else
                    '失敗した場合
                    With gobjCommDB
                        If .FncGET_MSG(20, 20) Then
                            MsgBox(.mstrMsg_1)
                        End If
                    End With

                    ' Message 20 is shown and no later lines or rows are attempted.
                    fncCSV_Write_Item = False

                    Exit Function

                End If

            Next

        Next drWork

    End Function


End Class
