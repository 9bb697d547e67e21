' Fills the form's From/To combo boxes from lookup tables and validates the DM issue range boxes
' when they lose focus. It also carries out the function-key commands: close, reset, undo the last
' extraction, extract, pick from the result list, go home and open settings. The key handlers and
' the focus-loss handlers work together through shared flags. gblnFromTo lets Enter in the From
' box copy its value into the To box. gblnChk_Cancel makes the next focus-loss check skip its
' validation. gblnERR_On makes the function-key handler drop one unmatched key after a box has
' been filled with its default or flagged as an error.
Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

#Region "専用クラス"

#End Region

#Region "自分で定義したサブルーチン"
#Region "月取得"
    ''' <summary>
    ''' Adds intMonth months to dtmDate and returns the month as a number. The date's default string
    ''' form must be year/month/day with a four-digit year. Removing the slashes then leaves
    ''' yyyyMMdd, so characters 5 and 6 are the two month digits, for example "03", which becomes 3
    ''' on return.
    ''' </summary>
    Private Function fnc月取得(ByVal dtmDate As DateTime, ByVal intMonth As Integer) As Integer

        Dim dtmWkDate As DateTime
        Dim strWkDate As String

        dtmWkDate = dtmDate.AddMonths(intMonth)

        strWkDate = Replace(dtmWkDate, "/", "")

        Return Mid(strWkDate, 5, 2)

    End Function
#End Region
#Region "画面入力データ取得"
    ''' <summary>
    ''' Each block loads and binds only when its item's flag is 1. The F and T combos of a range show
    ''' the same table, the T combo (and any further combo on it) through its own view, so that each
    ''' keeps its own position.
    ''' </summary>
    Private Sub subCboデータ設定()

        '##############################
        '
        '   加入店舗
        '
        '##############################
        If gudt項目Data(2).mintFlag = 1 Then
            ' Reloads the store table before binding, so the combos show the current rows.
            Call subGetTenpoNM()
            cbo加入店舗F.DataSource = gdtbTenpo
            cbo加入店舗F.DisplayMember = "NM"
            cbo加入店舗T.DataSource = New DataView(gdtbTenpo)
            cbo加入店舗T.DisplayMember = "NM"
        End If
        '##############################
        '
        '   加入担当者
        '
        '##############################
        If gudt項目Data(3).mintFlag = 1 Then
            Call subGetTantoNM()
            cbo担当者F.DataSource = gdtbTanto
            cbo担当者F.DisplayMember = "NM"
            cbo担当者T.DataSource = New DataView(gdtbTanto)
            cbo担当者T.DisplayMember = "NM"
        End If
        If gudt項目Data(4).mintFlag = 1 Then

            ' Main code 90 selects the district rows that fill gdtbChiku.
            Call subGetSname(90, gdtbChiku)

            cbo地区F.DataSource = gdtbChiku
            cbo地区F.DisplayMember = "NM"
            cbo地区T.DataSource = New DataView(gdtbChiku)
            cbo地区T.DisplayMember = "NM"
        End If
        If gudt項目Data(17).mintFlag = 1 Then

            Call subGetSname(91, gdtbFree1)

            cbo自由区分1F.DataSource = gdtbFree1
            cbo自由区分1F.DisplayMember = "NM"
            cbo自由区分1T.DataSource = New DataView(gdtbFree1)
            cbo自由区分1T.DisplayMember = "NM"

            ' Looks up the entry with main code 91 and sub code 0 to get the caption for free
            ' category 1. The next five blocks do the same for codes 92–96, storing the caption in
            ' slots 1–5.
            gobjSName.mintKaisya = gintIni会社
            gobjSName.mintMain = 91
            gobjSName.mlngSub = 0

            If gobjSName.fncSname_Check = True Then
                gstrFreeCodeName(0) = gobjSName.mstrSname_Name
            Else
                ' Nothing marks a category that has no caption entry, so readers of
                ' gstrFreeCodeName can tell the two cases apart.
                gstrFreeCodeName(0) = Nothing
            End If
        End If
        If gudt項目Data(18).mintFlag = 1 Then

            Call subGetSname(92, gdtbFree2)

            cbo自由区分2F.DataSource = gdtbFree2
            cbo自由区分2F.DisplayMember = "NM"
            cbo自由区分2T.DataSource = New DataView(gdtbFree2)
            cbo自由区分2T.DisplayMember = "NM"

            gobjSName.mintKaisya = gintIni会社
            gobjSName.mintMain = 92
            gobjSName.mlngSub = 0

            If gobjSName.fncSname_Check = True Then
                gstrFreeCodeName(1) = gobjSName.mstrSname_Name
            Else
                gstrFreeCodeName(1) = Nothing
            End If
        End If
        If gudt項目Data(19).mintFlag = 1 Then

            Call subGetSname(93, gdtbFree3)

            cbo自由区分3F.DataSource = gdtbFree3
            cbo自由区分3F.DisplayMember = "NM"
            cbo自由区分3T.DataSource = New DataView(gdtbFree3)
            cbo自由区分3T.DisplayMember = "NM"

            gobjSName.mintKaisya = gintIni会社
            gobjSName.mintMain = 93
            gobjSName.mlngSub = 0

            If gobjSName.fncSname_Check = True Then
                gstrFreeCodeName(2) = gobjSName.mstrSname_Name
            Else
                gstrFreeCodeName(2) = Nothing
            End If
        End If
        If gudt項目Data(20).mintFlag = 1 Then

            Call subGetSname(94, gdtbFree4)

            cbo自由区分4F.DataSource = gdtbFree4
            cbo自由区分4F.DisplayMember = "NM"
            cbo自由区分4T.DataSource = New DataView(gdtbFree4)
            cbo自由区分4T.DisplayMember = "NM"

            gobjSName.mintKaisya = gintIni会社
            gobjSName.mintMain = 94
            gobjSName.mlngSub = 0

            If gobjSName.fncSname_Check = True Then
                gstrFreeCodeName(3) = gobjSName.mstrSname_Name
            Else
                gstrFreeCodeName(3) = Nothing
            End If
        End If
        If gudt項目Data(21).mintFlag = 1 Then

            Call subGetSname(95, gdtbFree5)

            cbo自由区分5F.DataSource = gdtbFree5
            cbo自由区分5F.DisplayMember = "NM"
            cbo自由区分5T.DataSource = New DataView(gdtbFree5)
            cbo自由区分5T.DisplayMember = "NM"

            gobjSName.mintKaisya = gintIni会社
            gobjSName.mintMain = 95
            gobjSName.mlngSub = 0

            If gobjSName.fncSname_Check = True Then
                gstrFreeCodeName(4) = gobjSName.mstrSname_Name
            Else
                gstrFreeCodeName(4) = Nothing
            End If
        End If
        If gudt項目Data(22).mintFlag = 1 Then

            Call subGetSname(96, gdtbFree6)

            cbo自由区分6F.DataSource = gdtbFree6
            cbo自由区分6F.DisplayMember = "NM"
            cbo自由区分6T.DataSource = New DataView(gdtbFree6)
            cbo自由区分6T.DisplayMember = "NM"

            gobjSName.mintKaisya = gintIni会社
            gobjSName.mintMain = 96
            gobjSName.mlngSub = 0

            If gobjSName.fncSname_Check = True Then
                gstrFreeCodeName(5) = gobjSName.mstrSname_Name
            Else
                gstrFreeCodeName(5) = Nothing
            End If
        End If
        If gudt項目Data(24).mintFlag = 1 Then
            ' Neither combo reloads the store table; both reuse gdtbTenpo as the 加入店舗 block or an
            ' earlier load left it. Each combo gets its own view, so moving one does not move the
            ' other or the 加入店舗 combos.
            cbo売上店舗F.DataSource = New DataView(gdtbTenpo)
            cbo売上店舗F.DisplayMember = "NM"

            cbo売上店舗T.DataSource = New DataView(gdtbTenpo)
            cbo売上店舗T.DisplayMember = "NM"
        End If

        If gudt項目Data(34).mintFlag = 1 Then

            Call subGetmakerNM()

            cbo売上メーカーF.DataSource = gdtbMaker
            cbo売上メーカーF.DisplayMember = "NM"
            cbo売上メーカーT.DataSource = New DataView(gdtbMaker)
            cbo売上メーカーT.DisplayMember = "NM"

        End If
        If gudt項目Data(25).mintFlag = 1 Then

            Call subGetBumonNM()

            cbo売上部門F.DataSource = gdtbBumon
            cbo売上部門F.DisplayMember = "NM"
            cbo売上部門T.DataSource = New DataView(gdtbBumon)
            cbo売上部門T.DisplayMember = "NM"
        End If

        If gudt項目Data(33).mintFlag = 1 Then

            ' Reloads the store table for the single issuing-store combo, which also has its own
            ' view.
            Call subGetTenpoNM()

            cbo発行店舗.DataSource = New DataView(gdtbTenpo)
            cbo発行店舗.DisplayMember = "NM"

        End If

        If gudt項目Data(37).mintFlag = 1 Then

            ' Main code 13 selects the zone rows that fill gdtbZone.
            Call subGetSname(13, gdtbZone)

            cbo売上ゾーンF.DataSource = gdtbZone
            cbo売上ゾーンF.DisplayMember = "NM"
            cbo売上ゾーンT.DataSource = New DataView(gdtbZone)
            cbo売上ゾーンT.DisplayMember = "NM"
        End If
    End Sub
#End Region
#End Region
#Region "イベント定義"
#Region "DM発行F DoubleClick"
    Private Sub txtDM発行F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDM発行F.DoubleClick
        Call subタグ処理()
    End Sub
#End Region
#Region "DM発行F LostFocus"
    Private Sub txtDM発行F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDM発行F.LostFocus

        ' Clears the error flag first and records the control taking focus, before any check can
        ' set the flag again.
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        ' A pending cancel, or an input error in the box, skips both the default fill and the copy
        ' into the To box.
        If gblnChk_Cancel = True Or txtDM発行F.NnsErrValue = True Then

        Else

            If txtDM発行F.Text = Nothing Then

                ' An empty From box is filled with the item's initial From value and flagged, so
                ' the function-key handler drops the next unmatched key.
                txtDM発行F.Text = gudt項目Data(12).mlngInitFrom
                gblnERR_On = True

            End If
            If gblnFromTo = True Then

                ' gblnFromTo is set only by pressing Enter in this box with a non-zero value, so
                ' only that path copies From into To.
                txtDM発行T.Text = txtDM発行F.Text

            End If
        End If
        ' Resets the copy request so a later focus loss without Enter does not copy again.
        gblnFromTo = False
        ' The next focus-loss handler reads this, so an error here makes it skip its own check.
        gblnChk_Cancel = txtDM発行F.NnsErrValue

    End Sub
#End Region
#Region "DM発行T DoubleClick"
    Private Sub txtDM発行T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDM発行T.DoubleClick
        Call subタグ処理()
    End Sub
#End Region
#Region "txtDM発行T LostFocus"
    Private Sub txtDM発行T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDM発行T.LostFocus

        Dim objCommDB As clsCommDB.mclsCommDB

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        If gblnChk_Cancel = True Or txtDM発行T.NnsErrValue = True Then

        Else

            If txtDM発行T.Text = Nothing Then

                ' An empty To box gets the item's initial To value, and focus returns so the user
                ' sees the filled value.
                txtDM発行T.Text = gudt項目Data(12).mlngInitTo
                txtDM発行T.Focus()
                gblnERR_On = True
            End If

            ' Both boxes must hold integers here for CInt to work. If From is greater than To, for
            ' example 5 and 3, message 16/16 is shown in panel area 5 and focus stays on To.
            ' Otherwise the message area is cleared.
            If CInt(txtDM発行F.Text) > CInt(txtDM発行T.Text) Then

                objCommDB = gobjCommDB

                If objCommDB.FncGET_MSG(16, 16) = True Then

                    ' If the message lookup fails, the panel shows whatever message text it
                    ' already held, which is usually empty after the reset done on each function
                    ' key.
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1

                End If

                CntFP.cntsubFP_Disp(5)
                txtDM発行T.Focus()
                gblnERR_On = True
                objCommDB = Nothing

            Else

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txtDM発行T.NnsErrValue

    End Sub
#End Region
#Region "txtDM発行F KeyDown"
    Private Sub txtDM発行F_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                                  Handles txtDM発行F.KeyDown

        ' The copy to the To box applies only when the item's copy flag is 1. An empty box or a
        ' zero value leaves gblnFromTo unset.
        If gudt項目Data(12).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txtDM発行F.Text = Nothing Then
                    Exit Sub
                End If

                If Val(txtDM発行F.Text) <> 0 Then
                    gblnFromTo = True
                End If

            End If
        End If


    End Sub
#End Region
#Region "lblDM発行 MouseClick"
    Private Sub lblDM発行_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDM発行.MouseClick
        ' With the To-text flag at 1, clicking the label does nothing.
        If gudt項目Data(12).mintToTxtFlag <> 1 Then   '非定型帳票対応(10/25)
            Call subタグ処理()
        End If
    End Sub
#End Region
#End Region

#Region "Fkey処理定義"
#Region "cntFkey_Down"
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        Dim dr As DataRow
        Dim drNew As DataRow
        Dim intCnt As Integer
        Dim blnCCDExist As Boolean

        ' Clears panel area 5 before every key, so the result message of the previous command
        ' disappears.
        CntFP.mcntFPstrMsg = ""

        CntFP.cntsubFP_Disp(5)
        Select Case e

            Case 1
                ' F1 and F2 both close the form. gblnOutFlag is False after F1 and True after F2.
                Me.Close()
                gblnOutFlag = False

            Case 2
                Me.Close()
                gblnOutFlag = True

            Case 3
                Call sub画面初期化()
                ' Resets the inputs, empties the extracted customer table and sets the count back
                ' to 0, then moves focus to the control after rbn全対象.
                lbl抽出顧客.Text = "0"
                gdtbKMF.Clear()
                Me.SelectNextControl(rbn全対象, True, True, True, True)
            Case 6
                Call Sub前回抽出取消()

            Case 11
                ' Refresh paints the "extracting" message before the search runs, because the
                ' search blocks the screen until it finishes.
                CntFP.mcntFPstrMsg = "抽出中です。"
                CntFP.cntsubFP_Disp(5)
                Me.CntFP.Refresh()
                Call Sub検索実行処理()
                CntFP.mcntFPstrMsg = "抽出終了しました。"
                CntFP.cntsubFP_Disp(5)

            Case 12
                With gFrm顧客抽出一覧
                    ' The staff value comes from slot 8 of the header panel. The title is memo 1
                    ' of item 0 with full-width and half-width spaces removed.
                    gFrm顧客抽出一覧.lng担当者 = CLng(CntHP.mcntHP_NAME(8))
                    gFrm顧客抽出一覧.HeaderTitle = Replace(Replace(gudt項目Data(0).mstrMemo1, _
                                                "　", ""), " ", "")
                    gFrm顧客抽出一覧.HeaderIndex = 0
                    gFrm顧客抽出一覧.HeaderFields = gudt帳票ヘッダー項目Data(1)
                    .mintMODE = 1
                    SubKMF_DataTable_Out()

                    .ShowDialog()
                    ' The extracted table is rebuilt only when the list dialog reports output.
                    ' Only rows whose SEL column is True are kept, and each added row is marked
                    ' NEW = 0.
                    If .blnOutFlag Then
                        blnCCDExist = (.dtbOutTable.Columns.Contains("CCD") = True)
                        gdtbKMF.Clear()
                        For intCnt = 0 To .dtbOutTable.Rows.Count - 1
                            dr = .dtbOutTable.Rows(intCnt)
                            If CBool(dr("SEL")) = True Then

                                ' If the dialog's table has a CCD column, each selected row is
                                ' looked up by company and CCD, and the customer's CD is stored. A
                                ' row whose lookup fails is left out. Without that column, the
                                ' row's CD is copied as it stands.
                                If blnCCDExist Then
                                    gobjKmf.mintKaisya = gintIni会社
                                    gobjKmf.sub顧客_Clear_All()
                                    gobjKmf.mudtKMF(0).mintKAISYA = gintIni会社
                                    gobjKmf.mudtKMF(0).mlngCCD = CLng(dr("CCD"))
                                    If gobjKmf.fnc顧客_get2 Then
                                        drNew = gdtbKMF.NewRow
                                        drNew("CD") = gobjKmf.mudtKMF(0).mlngCD
                                        drNew("NEW") = 0
                                        gdtbKMF.Rows.Add(drNew)
                                    End If

                                Else
                                    drNew = gdtbKMF.NewRow
                                    drNew("CD") = CLng(dr("CD"))
                                    drNew("NEW") = 0
                                    gdtbKMF.Rows.Add(drNew)
                                End If
                            End If
                        Next
                        ' The count shows the rows actually added, which can be fewer than the
                        ' rows selected when CCD lookups fail.
                        lbl抽出顧客.Text = Format(gdtbKMF.Rows.Count, "#0")
                    End If
                End With

            Case 13
                ' Setting the cancel flag makes the focus-loss check triggered by moving home skip
                ' its validation.
                gblnChk_Cancel = True
                Call subHome_Key_Down(0) '非定型帳票対応(10/25)
            Case 17

                Dim Setting As New FrmH1003KT_設定()
                ' The settings form is disposed once it closes, and the key panel is then redrawn
                ' in mode 1.
                Setting.ShowDialog()
                Setting.Dispose()
                Setting = Nothing

                CntFP.cntsubFP_Disp(1)
            Case Else

                ' A key with no command of its own only clears a pending error flag. The first
                ' such key after a default fill or a range error does nothing else.
                If gblnERR_On Then
                    gblnERR_On = False
                    Exit Sub
                End If

        End Select
        e = 0

    End Sub
#End Region
#End Region

End Class
