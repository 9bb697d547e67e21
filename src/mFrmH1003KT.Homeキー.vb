' Handles the Home key for this partial form class by opening a master-lookup dialog and copying
' the chosen code and name back into the form. subHome_Key_Down reads the per-field settings in
' gudt項目Data to decide between a calendar (value 900) and the lookup form frmMASTER_GET. The
' lookup form is given the shared database object and connection, a master number, the company
' code and one labelled code range that depends on which text box has focus. After the modal
' dialog closes, the returned code and name go into the matching text box and label pair, and
' focus moves on to the next control.
Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' intTag indexes gudt項目Data and selects the mode: 0 is the person-in-charge field on the CntHP
    ''' control, and any other value is handled through the name of the control that has focus.
    ''' </summary>
    Private Sub subHome_Key_Down(ByVal intTag As Integer)

        Dim intHome As Integer
        Dim fMASGET As frmMASTER_GET.mfrmMASTER_GET

        ' mintHome tells which master list the field looks up in, and 900 is a special case that
        ' opens the calendar instead.
        intHome = gudt項目Data(intTag).mintHome
        ' The dialog object is created before the 900 check, so it exists even on the calendar
        ' path, which returns before it is ever shown.
        fMASGET = New frmMASTER_GET.mfrmMASTER_GET

        ' For example, a field whose mintHome is 900 goes to subCalender_Syori and none of the
        ' lookup code below runs.
        If intHome = 900 Then
            '起動
            Call subCalender_Syori()
            Exit Sub
        End If

        With fMASGET

            .mobjCmn = gobjCommDB               'DBアクセスクラスのインスタンスをセット
            .mcnnMate = gobjCommDB.mcnnMate     'DB接続をセット

            ' Both conditions start out disabled, unnamed and with a zero range, so a focused
            ' control that no Case below matches opens the dialog with no condition text.
            .mblnInCond1_Flag = False            '条件なし
            .mstrInCond1_Name = Nothing          '項目名称
            .mlngInCond1_From = 0                '指定開始CDをセット
            .mlngInCond1_To = 0                  '指定終了CDをセット
            .mblnInCond2_Flag = False            '条件なし
            .mstrInCond2_Name = Nothing          '項目名称
            .mlngInCond2_From = 0                '指定開始CDをセット
            .mlngInCond2_To = 0                  '指定終了CDをセット
            .mintInMaster = intHome               '項目CDを取得
            .mintInKaisya = gintIni会社            '営業所コード

            ' gblnChk_Cancel is a shared flag that stays True while the lookup is open, and it is
            ' cleared only on the tag 0 success path just before subTANTO_Get runs.
            gblnChk_Cancel = True
            ' Tag 0 overrides the master number from gudt項目Data with 14 and allows codes 0 to
            ' 99999.
            If intTag = 0 Then
                .mintInMaster = 14
                .mstrInCond1_Name = "担当者コード:"
                .mlngInCond1_From = 0
                .mlngInCond1_To = 99999
            Else

                ' Each From/To pair of text boxes gets the same condition label and range, so both
                ' ends of a range search the same list.
                Select Case Me.ActiveControl.Name
                    Case "txt郵便番号F", "txt郵便番号T"
                        .mstrInCond1_Name = "郵便番号:"
                        .mlngInCond1_From = 0
                        ' The upper bound is a seven-digit limit, while the other fields use
                        ' 99999, 9999, 999 or 99 to match their own code widths.
                        .mlngInCond1_To = 9999999
                    Case "txt加入店舗F", "txt加入店舗T"
                        .mstrInCond1_Name = "加入店舗:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99999
                    Case "txt担当者F", "txt担当者T"
                        .mstrInCond1_Name = "担当者:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99999
                    Case "txt地区F", "txt地区T"
                        ' Only some fields set mintInMasterSub. Where it is not set here, it keeps
                        ' the value the newly created dialog starts with.
                        .mintInMasterSub = 90
                        .mstrInCond1_Name = "地区:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99999
                    Case "txtランクF", "txtランクT"
                        .mstrInCond1_Name = "ランク:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99
                    Case "txt商圏F", "txt商圏T"
                        .mstrInCond1_Name = "商圏:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99
                    Case "txt抽出リストF", "txt抽出リストT"
                        .mstrInCond1_Name = "抽出リスト:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 99
                    Case "txt職業F", "txt職業T"
                        .mintInMasterSub = 99
                        .mstrInCond1_Name = "職業:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 9999
                    Case "txt自由区分1F", "txt自由区分1T"
                        .mintInMasterSub = 91
                        ' Free category n uses the caption at gstrFreeCodeName(n-1) and sub-master
                        ' 90+n. For example, field 3 gets caption index 2 and sub-master 93.
                        .mstrInCond1_Name = gstrFreeCodeName(0) & ":"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 9999
                    Case "txt自由区分2F", "txt自由区分2T"
                        .mintInMasterSub = 92
                        .mstrInCond1_Name = gstrFreeCodeName(1) & ":"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 9999
                    Case "txt自由区分3F", "txt自由区分3T"
                        .mintInMasterSub = 93
                        .mstrInCond1_Name = gstrFreeCodeName(2) & ":"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 9999
                    Case "txt自由区分4F", "txt自由区分4T"
                        .mintInMasterSub = 94
                        .mstrInCond1_Name = gstrFreeCodeName(3) & ":"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 9999
                    Case "txt自由区分5F", "txt自由区分5T"
                        .mintInMasterSub = 95
                        .mstrInCond1_Name = gstrFreeCodeName(4) & ":"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 9999
                    Case "txt自由区分6F", "txt自由区分6T"
                        .mintInMasterSub = 96
                        .mstrInCond1_Name = gstrFreeCodeName(5) & ":"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 9999
                    Case "txt売上ゾーンF", "txt売上ゾーンT"
                        .mintInMasterSub = 13
                        .mstrInCond1_Name = "ゾーン:"
                        .mlngInCond1_From = 0
                        .mlngInCond1_To = 999
                End Select
            End If

            If .mblnInCond1_Flag Then
                .Height = 500
                If .mblnInCond2_Flag Then .Height = 525
            End If

            ' The flag is set again right before ShowDialog so that it is True for the whole time
            ' the modal form is open.
            gblnChk_Cancel = True
            ' ShowDialog blocks until the lookup form closes, and only then does the code read
            ' mblnOutFlag, mlngOutCD and mstrOutNM.
            .ShowDialog()

            ' mblnOutFlag tells whether the user actually picked an entry. If it is False, the
            ' form's fields are left unchanged.
            If .mblnOutFlag Then
                If intTag = 0 Then
                    ' The code goes into slot 8 of CntHP.mcntHP_NAME without leading zeros. For
                    ' example, a returned 42 becomes "42", and 0 stays "0".
                    Me.CntHP.mcntHP_NAME(8) = Format(.mlngOutCD, "####0")

                    ' The order matters here: the flag is cleared and subTANTO_Get(True) runs with
                    ' the new code, and only after that does focus move and subFkey_Function
                    ' refresh the function keys.
                    gblnChk_Cancel = False
                    subTANTO_Get(True)
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                    subFkey_Function()
                Else
                    ' This relies on focus still being on the text box that started the lookup
                    ' once the modal dialog has closed, because the same control name chooses
                    ' where the result is written.
                    Select Case Me.ActiveControl.Name
                        Case "txt加入店舗F"
                            ' "#0" writes the code without padding, so 7 becomes "7". The trimmed
                            ' name goes into the label next to the box, and then focus moves
                            ' forward through tab-stop controls, wrapping around at the end.
                            Me.txt加入店舗F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl加入店舗F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt加入店舗T"
                            Me.txt加入店舗T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl加入店舗T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt郵便番号F"
                            Me.txt郵便番号F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl郵便番号F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt郵便番号T"
                            Me.txt郵便番号T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl郵便番号T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt担当者F"
                            Me.txt担当者F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl担当者F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt担当者T"
                            Me.txt担当者T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl担当者T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt地区F"
                            Me.txt地区F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl地区F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt地区T"
                            Me.txt地区T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl地区T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txtランクF"
                            Me.txtランクF.Text = Format(.mlngOutCD, "#0")
                            Me.lblランクF.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txtランクT"
                            Me.txtランクT.Text = Format(.mlngOutCD, "#0")
                            Me.lblランクT.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt商圏F"
                            Me.txt商圏F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl商圏F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt商圏T"
                            Me.txt商圏T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl商圏T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt抽出リストF"
                            Me.txt抽出リストF.Text = Format(.mlngOutCD, "#0")
                            Me.lbl抽出リストF.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt抽出リストT"
                            Me.txt抽出リストT.Text = Format(.mlngOutCD, "#0")
                            Me.lbl抽出リストT.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt職業F"
                            Me.txt職業F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl職業F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt職業T"
                            Me.txt職業T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl職業T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分1F"
                            Me.txt自由区分1F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分1F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分1T"
                            Me.txt自由区分1T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分1T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分2F"
                            Me.txt自由区分2F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分2F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分2T"
                            Me.txt自由区分2T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分2T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分3F"
                            Me.txt自由区分3F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分3F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分3T"
                            Me.txt自由区分3T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分3T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分4F"
                            Me.txt自由区分4F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分4F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分4T"
                            Me.txt自由区分4T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分4T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分5F"
                            Me.txt自由区分5F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分5F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分5T"
                            Me.txt自由区分5T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分5T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分6F"
                            Me.txt自由区分6F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分6F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt自由区分6T"
                            Me.txt自由区分6T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl自由区分6T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        ' The sales store, sales department, issuing store and sales maker boxes
                        ' are handled here but have no condition setup above, so they search with
                        ' the cleared conditions and the master number from gudt項目Data.
                        Case "txt売上店舗F"
                            Me.txt売上店舗F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl売上店舗F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt売上店舗T"
                            Me.txt売上店舗T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl売上店舗T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt売上部門F"
                            Me.txt売上部門F.Text = Format(.mlngOutCD, "#0")
                            Me.lbl売上部門F.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt売上部門T"
                            Me.txt売上部門T.Text = Format(.mlngOutCD, "#0")
                            Me.lbl売上部門T.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt発行店舗"
                            Me.txt発行店舗.Text = Format(.mlngOutCD, "#0")
                            ' The issuing-store box has no From/To pair, and its name goes into a
                            ' label that ends in 名 instead of F or T.
                            Me.lbl発行店舗名.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt売上メーカーF"
                            Me.txt売上メーカーF.Text = Format(.mlngOutCD, "#0")
                            Me.lbl売上メーカーF.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt売上メーカーT"
                            Me.txt売上メーカーT.Text = Format(.mlngOutCD, "#0")
                            Me.lbl売上メーカーT.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt売上ゾーンF"
                            Me.txt売上ゾーンF.Text = Format(.mlngOutCD, "#0")
                            Me.lbl売上ゾーンF.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                        Case "txt売上ゾーンT"
                            Me.txt売上ゾーンT.Text = Format(.mlngOutCD, "#0")
                            Me.lbl売上ゾーンT.Text = .mstrOutNM.Trim
                            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                    End Select
                End If
            Else
                ' When the lookup is cancelled, only tag 0 does anything more: it still refreshes
                ' the function keys. For other tags, focus stays where it was.
                If intTag = 0 Then
                    Call subFkey_Function()
                End If
            End If

        End With

        ' The dialog is disposed here once its output values have been copied out. Reading them
        ' after this line would mean using a disposed form.
        fMASGET.Dispose()
        fMASGET = Nothing

    End Sub

End Class
