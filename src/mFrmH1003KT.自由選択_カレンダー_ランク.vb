' Lays out and drives part of a selection form: rows for sales department, maker and store, pop-up
' calendars for ten date boxes, a maker picker, and the rank From/To pair. Each routine reads its
' row's settings from ModH1003KT_Main.gudt項目Data by a fixed index, and the active control's
' numeric Tag picks which box a shared routine works on. Tags come in pairs, 2n-1 (From) and 2n
' (To), both mapping to item n. The rank boxes share module flags: Enter in the From box sets
' gblnFromTo, and the From box's LostFocus consumes it; gblnChk_Cancel and gblnERR_On carry each
' box's result into later focus handling.
Option Strict Off
Option Explicit On

Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns item 25 into a selection row: a button at the item's position plus a result label 152
    ''' px to its right, sized 314 x 38. The typed From/To text and combo controls are hidden, and
    ''' the label is cleared so no earlier selection shows.
    ''' </summary>
    Private Sub sub画面項目セット部門_Sub()
        With ModH1003KT_Main.gudt項目Data(25)
            btn売上部門.Text = .mstrName

            btn売上部門.Top = .mintPosY
            btn売上部門.Left = .mintPosX
            ' Buttons take odd tab indexes, the From slot of the pair numbering; for example
            ' mintIndex 13 gives TabIndex 25.
            btn売上部門.TabIndex = .mintIndex * 2 - 1
            btn売上部門.TabStop = .mintTabStop

            lbl売上部門F.Top = .mintPosY
            lbl売上部門F.Left = .mintPosX + 152
            lbl売上部門F.Width = 314
            lbl売上部門F.Height = 38

            lbl売上部門F.TextAlign = System.Drawing.ContentAlignment.TopLeft

            btn売上部門.Visible = True
            lbl売上部門.Visible = False
            txt売上部門F.Visible = False
            cbo売上部門F.Visible = False
            lbl売上部門F.Visible = True
            lbl売上部門から.Visible = False
            txt売上部門T.Visible = False
            cbo売上部門T.Visible = False

            lbl売上部門F.Text = ""

        End With

    End Sub

    ''' <summary>
    ''' Same layout as the department row, but driven by item 34; its label is what Subメーカー自由選択
    ''' later fills with the chosen names.
    ''' </summary>
    Private Sub sub画面項目セットメーカー_Sub()
        With ModH1003KT_Main.gudt項目Data(34)
            btn売上メーカー.Text = .mstrName

            btn売上メーカー.Top = .mintPosY
            btn売上メーカー.Left = .mintPosX
            btn売上メーカー.TabIndex = .mintIndex * 2 - 1
            btn売上メーカー.TabStop = .mintTabStop

            lbl売上メーカーF.Top = .mintPosY
            lbl売上メーカーF.Left = .mintPosX + 152
            lbl売上メーカーF.Width = 314
            lbl売上メーカーF.Height = 38

            lbl売上メーカーF.TextAlign = System.Drawing.ContentAlignment.TopLeft

            btn売上メーカー.Visible = True
            lbl売上メーカー.Visible = False
            txt売上メーカーF.Visible = False
            cbo売上メーカーF.Visible = False
            lbl売上メーカーF.Visible = True
            lbl売上メーカーから.Visible = False
            txt売上メーカーT.Visible = False
            cbo売上メーカーT.Visible = False

            lbl売上メーカーF.Text = ""

        End With
    End Sub
    ''' <summary>
    ''' Same layout again, driven by item 24.
    ''' </summary>
    Private Sub sub画面項目セット売上店舗_Sub()
        With ModH1003KT_Main.gudt項目Data(24)
            btn売上店舗.Text = .mstrName

            btn売上店舗.Top = .mintPosY
            btn売上店舗.Left = .mintPosX
            btn売上店舗.TabIndex = .mintIndex * 2 - 1
            btn売上店舗.TabStop = .mintTabStop

            lbl売上店舗F.Top = .mintPosY
            lbl売上店舗F.Left = .mintPosX + 152
            lbl売上店舗F.Width = 314
            lbl売上店舗F.Height = 38

            lbl売上店舗F.TextAlign = System.Drawing.ContentAlignment.TopLeft

            btn売上店舗.Visible = True
            lbl売上店舗.Visible = False
            txt売上店舗F.Visible = False
            cbo売上店舗F.Visible = False
            lbl売上店舗F.Visible = True
            lbl売上店舗から.Visible = False
            txt売上店舗T.Visible = False
            cbo売上店舗T.Visible = False

            lbl売上店舗F.Text = ""

        End With
    End Sub

    ''' <summary>
    ''' Opens a new modal calendar for the date box that has focus and preselects a start day. After
    ''' the dialog closes, it either writes the picked day back through mclMCalender_Get or, if
    ''' nothing was picked, just moves focus past the box. The popup is created and disposed on each
    ''' call.
    ''' </summary>
    Private Sub subCalender_Syori()
        Dim intF_CNT As Integer
        Dim hFrmMclMCalender_Get As New mFrmMCalender

        With hFrmMclMCalender_Get
            ' Values 1 to 7 map to Sunday through Saturday; any other value leaves the calendar's
            ' own first day unchanged.
            Select Case ModH1003KT_Main.gintIni週開始曜日
                Case 1
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Sunday
                Case 2
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Monday
                Case 3
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Tuesday
                Case 4
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Wednesday
                Case 5
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Thursday
                Case 6
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Friday
                Case 7
                    .mclMCalender1.FirstDayOfWeek = System.Windows.Forms.Day.Saturday
            End Select

            ' Option Strict Off lets the Tag object convert to Integer here; a Tag that is not one
            ' of the ten cases below still opens the calendar, at its default place and selection.
            intF_CNT = Me.ActiveControl.Tag

            Select Case intF_CNT
                Case 25
                    .Top = ModH1003KT_Main.gudt項目Data(13).mintPosY + 21
                    .Left = ModH1003KT_Main.gudt項目Data(13).mintPosX + 277

                    ' Slashes are removed and the digits are rebuilt as 0000/00/00, so the field
                    ' gives the same text whether or not it was typed with slashes. If that text
                    ' is not a real day (Val reads only the leading digits of other text), the
                    ' calendar opens on gintSTART_Date instead.
                    If IsDate(Format(Val(Replace(txt入会日付F.Text, "/", "")), "0000/00/00")) Then
                        .mclMCalender1.SelectionEnd = Format(CInt(Replace(txt入会日付F.Text, "/", "")), "0000/00/00")
                    Else
                        .mclMCalender1.SelectionEnd = Format(ModH1003KT_Main.gintSTART_Date, "0000/00/00")
                    End If
                    .Text = "年月日の選択"

                Case 26
                    .Top = ModH1003KT_Main.gudt項目Data(13).mintPosY + 21
                    ' To boxes use the same row but sit 168 px further right, so their calendar
                    ' opens under the To box rather than the From box.
                    .Left = ModH1003KT_Main.gudt項目Data(13).mintPosX + 277 + 168

                    If IsDate(Format(Val(Replace(txt入会日付T.Text, "/", "")), "0000/00/00")) Then
                        .mclMCalender1.SelectionEnd = Format(CInt(Replace(txt入会日付T.Text, "/", "")), "0000/00/00")
                    Else
                        .mclMCalender1.SelectionEnd = Format(ModH1003KT_Main.gintSTART_Date, "0000/00/00")
                    End If
                    .Text = "年月日の選択"

                Case 27
                    .Top = ModH1003KT_Main.gudt項目Data(14).mintPosY + 21
                    .Left = ModH1003KT_Main.gudt項目Data(14).mintPosX + 277

                    If IsDate(Format(Val(Replace(txt集計期間F.Text, "/", "")), "0000/00/00")) Then
                        .mclMCalender1.SelectionEnd = Format(CInt(Replace(txt集計期間F.Text, "/", "")), "0000/00/00")
                    Else
                        .mclMCalender1.SelectionEnd = Format(ModH1003KT_Main.gintSTART_Date, "0000/00/00")
                    End If
                    .Text = "年月日の選択"

                Case 28
                    .Top = ModH1003KT_Main.gudt項目Data(14).mintPosY + 21
                    .Left = ModH1003KT_Main.gudt項目Data(14).mintPosX + 277 + 168

                    If IsDate(Format(Val(Replace(txt集計期間T.Text, "/", "")), "0000/00/00")) Then
                        .mclMCalender1.SelectionEnd = Format(CInt(Replace(txt集計期間T.Text, "/", "")), "0000/00/00")
                    Else
                        .mclMCalender1.SelectionEnd = Format(ModH1003KT_Main.gintSTART_Date, "0000/00/00")
                    End If
                    .Text = "年月日の選択"

                Case 29
                    .Top = ModH1003KT_Main.gudt項目Data(15).mintPosY + 21
                    .Left = ModH1003KT_Main.gudt項目Data(15).mintPosX + 277

                    If IsDate(Format(Val(Replace(txt最終来店日F.Text, "/", "")), "0000/00/00")) Then
                        .mclMCalender1.SelectionEnd = Format(CInt(Replace(txt最終来店日F.Text, "/", "")), "0000/00/00")
                    Else
                        .mclMCalender1.SelectionEnd = Format(ModH1003KT_Main.gintSTART_Date, "0000/00/00")
                    End If
                    .Text = "年月日の選択"

                Case 30
                    .Top = ModH1003KT_Main.gudt項目Data(15).mintPosY + 21
                    .Left = ModH1003KT_Main.gudt項目Data(15).mintPosX + 277 + 168

                    If IsDate(Format(Val(Replace(txt最終来店日T.Text, "/", "")), "0000/00/00")) Then
                        .mclMCalender1.SelectionEnd = Format(CInt(Replace(txt最終来店日T.Text, "/", "")), "0000/00/00")
                    Else
                        .mclMCalender1.SelectionEnd = Format(ModH1003KT_Main.gintSTART_Date, "0000/00/00")
                    End If
                    .Text = "年月日の選択"

                Case 45
                    .Top = ModH1003KT_Main.gudt項目Data(23).mintPosY + 21
                    .Left = ModH1003KT_Main.gudt項目Data(23).mintPosX + 277

                    If IsDate(Format(Val(Replace(txt売上日付F.Text, "/", "")), "0000/00/00")) Then
                        .mclMCalender1.SelectionEnd = Format(CInt(Replace(txt売上日付F.Text, "/", "")), "0000/00/00")
                    Else
                        .mclMCalender1.SelectionEnd = Format(ModH1003KT_Main.gintSTART_Date, "0000/00/00")
                    End If
                    .Text = "年月日の選択"

                Case 46
                    .Top = ModH1003KT_Main.gudt項目Data(23).mintPosY + 21
                    .Left = ModH1003KT_Main.gudt項目Data(23).mintPosX + 277 + 168

                    If IsDate(Format(Val(Replace(txt売上日付T.Text, "/", "")), "0000/00/00")) Then
                        .mclMCalender1.SelectionEnd = Format(CInt(Replace(txt売上日付T.Text, "/", "")), "0000/00/00")
                    Else
                        .mclMCalender1.SelectionEnd = Format(ModH1003KT_Main.gintSTART_Date, "0000/00/00")
                    End If
                    .Text = "年月日の選択"

                Case 57
                    .Top = ModH1003KT_Main.gudt項目Data(29).mintPosY + 21
                    .Left = ModH1003KT_Main.gudt項目Data(29).mintPosX + 277

                    If IsDate(Format(Val(Replace(txt有効日付F.Text, "/", "")), "0000/00/00")) Then
                        .mclMCalender1.SelectionEnd = Format(CInt(Replace(txt有効日付F.Text, "/", "")), "0000/00/00")
                    Else
                        .mclMCalender1.SelectionEnd = Format(ModH1003KT_Main.gintSTART_Date, "0000/00/00")
                    End If
                    .Text = "年月日の選択"

                Case 58
                    .Top = ModH1003KT_Main.gudt項目Data(29).mintPosY + 21
                    .Left = ModH1003KT_Main.gudt項目Data(29).mintPosX + 277 + 168

                    If IsDate(Format(Val(Replace(txt有効日付T.Text, "/", "")), "0000/00/00")) Then
                        .mclMCalender1.SelectionEnd = Format(CInt(Replace(txt有効日付T.Text, "/", "")), "0000/00/00")
                    Else
                        .mclMCalender1.SelectionEnd = Format(ModH1003KT_Main.gintSTART_Date, "0000/00/00")
                    End If
                    .Text = "年月日の選択"
            End Select

            ' Keeps the popup on the form: if Left is 600, Width is 250 and the form is 800 wide,
            ' then 850 >= 800, so Left becomes 350.
            If .Left + .Width >= Me.Size.Width Then
                .Left = .Left - .Width
            End If
            ' ShowDialog blocks until the calendar closes, so the result checks below see its
            ' final state.
            .ShowDialog()

            If hFrmMclMCalender_Get.mblnOutFlag Then
                ' mclMCalender_Get does not receive intF_CNT; it reads ActiveControl.Tag again and
                ' writes to whichever box is active once the dialog has closed.
                Call mclMCalender_Get(hFrmMclMCalender_Get.mdtmOutDate)     '日付を出力

            Else
                ' On cancel the box text is left untouched and focus moves to the next tab stop
                ' after the box.
                Select Case intF_CNT
                    Case 25
                        Call Me.SelectNextControl(txt入会日付F, True, True, True, True)
                    Case 26
                        Call Me.SelectNextControl(txt入会日付T, True, True, True, True)
                    Case 27
                        Call Me.SelectNextControl(txt集計期間F, True, True, True, True)
                    Case 28
                        Call Me.SelectNextControl(txt集計期間T, True, True, True, True)
                    Case 29
                        Call Me.SelectNextControl(txt最終来店日F, True, True, True, True)
                    Case 30
                        Call Me.SelectNextControl(txt最終来店日T, True, True, True, True)
                    Case 45
                        Call Me.SelectNextControl(txt売上日付F, True, True, True, True)
                    Case 46
                        Call Me.SelectNextControl(txt売上日付T, True, True, True, True)
                    Case 57
                        Call Me.SelectNextControl(txt有効日付F, True, True, True, True)
                    Case 58
                        Call Me.SelectNextControl(txt有効日付T, True, True, True, True)
                End Select
            End If

        End With
        ' The popup was created with New at the start of this call, so it is released here once
        ' its output has been read.
        hFrmMclMCalender_Get.Dispose()
        hFrmMclMCalender_Get = Nothing

DEF_TEXT_HEDBUTTOM:

        ' Repaints the form after the modal calendar has closed over it.
        Me.Refresh()

    End Sub
    ''' <summary>
    ''' Writes the picked day as yyyy/MM/dd into the date box chosen by the active control's Tag,
    ''' then moves focus past that box. It handles the same ten Tags as subCalender_Syori; any other
    ''' Tag leaves every box unchanged.
    ''' </summary>
    Private Sub mclMCalender_Get(ByVal dtmOutdate As Date)
        Dim intF_CNT As Integer

        intF_CNT = Me.ActiveControl.Tag

        Select Case intF_CNT


            Case 25

                txt入会日付F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Call Me.SelectNextControl(txt入会日付F, True, True, True, True)

            Case 26

                txt入会日付T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Call Me.SelectNextControl(txt入会日付T, True, True, True, True)

            Case 27

                txt集計期間F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Call Me.SelectNextControl(txt集計期間F, True, True, True, True)

            Case 28

                txt集計期間T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Call Me.SelectNextControl(txt集計期間T, True, True, True, True)

            Case 29

                txt最終来店日F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Call Me.SelectNextControl(txt最終来店日F, True, True, True, True)

            Case 30

                txt最終来店日T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Call Me.SelectNextControl(txt最終来店日T, True, True, True, True)

            Case 45

                txt売上日付F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Call Me.SelectNextControl(txt売上日付F, True, True, True, True)

            Case 46

                txt売上日付T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Call Me.SelectNextControl(txt売上日付T, True, True, True, True)

            Case 57

                txt有効日付F.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Call Me.SelectNextControl(txt有効日付F, True, True, True, True)

            Case 58

                txt有効日付T.Text = Format(dtmOutdate, "yyyy/MM/dd")
                Call Me.SelectNextControl(txt有効日付T, True, True, True, True)

        End Select

    End Sub

    ''' <summary>
    ''' Maps the active control's Tag to its item number with integer division, so Tags 25 and 26
    ''' both give 13. The result is stored in the form field mintTag, and subHome_Key_Down runs only
    ''' when that item's mintHome is above zero. CLng throws if the Tag is not numeric.
    ''' </summary>
    Public Sub subタグ処理()
        mintTag = (CLng(Me.ActiveControl.Tag) + 1) \ 2
        If ModH1003KT_Main.gudt項目Data(mintTag).mintHome > 0 Then
            'ボタン処理
            Call subHome_Key_Down(mintTag)
        End If
    End Sub
    ''' <summary>
    ''' Clicking the maker button runs the same picker that other callers can reach through the
    ''' public Subメーカー自由選択.
    ''' </summary>
    Private Sub btn売上メーカー_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn売上メーカー.Click

        'メーカー選択呼出処理
        Call Subメーカー自由選択()  'メーカー自由選択

    End Sub

    ''' <summary>
    ''' Runs only when item 34's mintFlag is 10 or 11; any other value does nothing, not even a
    ''' focus move. The shared picker form gets the DB object, the mode, a caption, a group range of
    ''' 0 to 99999 and the item's initial maker range.
    ''' </summary>
    Public Sub Subメーカー自由選択()
        If ModH1003KT_Main.gudt項目Data(34).mintFlag = 10 Or _
            ModH1003KT_Main.gudt項目Data(34).mintFlag = 11 Then
            '自由選択時の入力項目抽出処理

            With ModH1003KT_Main.gFrmメーカー選択
                .gobjcommDB = ModH1003KT_Main.gobjCommDB                    'データクラス
                .mintメーカー選択 = ModH1003KT_Main.gudt項目Data(34).mintFlag   'メーカー選択	(10,11,20)
                ' Removes every "*" and ":" from the button caption, so a caption such as
                ' "*Maker:" reaches the picker as "Maker".
                .mstr名称 = Replace(Replace(btn売上メーカー.Text, "*", ""), ":", "")    '呼び出しもとフォーム
                .mintGroup_S = 0
                .mintGroup_E = 99999
                ' CInt throws an overflow if the stored initial value is outside the Integer
                ' range.
                .mintmaker_S = CInt(ModH1003KT_Main.gudt項目Data(34).mlngInitFrom)     '初期表示
                .mintmaker_E = CInt(ModH1003KT_Main.gudt項目Data(34).mlngInitTo)       '初期表示

                .gobjcommDB.mbln起動終了No_Log = True
                Call .ShowDialog()

                If .mblnOutFlag Then
                    Dim strCOND As String = ""
                    Dim strCONDm As String = ""
                    Dim i As Integer

                    'データを連結する。
                    For i = 0 To .mintmaker_Max - 1
                        ' Only rows marked blnSEL are joined, and each name is followed by a
                        ' comma: picking A and B gives "A,B,". If mintmaker_Max is 0 or nothing is
                        ' marked, the label is set to an empty string.
                        If .mudtmaker_SET(i).blnSEL Then
                            strCOND = strCOND & Format(.mudtmaker_SET(i).intCd, "####0") & ","
                            strCONDm = strCONDm & .mudtmaker_SET(i).strNM.Trim & ","
                        End If
                    Next i

                    'Textに連結データをセットする。
                    lbl売上メーカーF.Text = strCONDm

                End If
                ' Runs whether the picker was confirmed or cancelled, so focus always moves past
                ' the maker button once the dialog has been shown.
                Call Me.SelectNextControl(btn売上メーカー, True, True, True, True)
            End With

        End If

    End Sub

    ''' <summary>
    ''' Returns the NM column of the gdtbRank row whose primary key equals intCd. It returns Nothing
    ''' when item 5's mintFlag is not 1 or no row matches. Rows.Find needs a primary key on the
    ''' table and takes one array element per key column, which is why data has a single slot.
    ''' </summary>
    Public Function fncRank_Nm_Get(ByVal intCd As Integer) As String

        Dim data(0) As Object
        Dim rowRank As DataRow
        fncRank_Nm_Get = Nothing

        If ModH1003KT_Main.gudt項目Data(5).mintFlag = 1 Then
            data(0) = intCd
            rowRank = ModH1003KT_Main.gdtbRank.Rows.Find(data)
            If rowRank Is Nothing Then
                Exit Function
            Else
                fncRank_Nm_Get = rowRank.Item("NM").ToString()
            End If
        End If

    End Function
    ''' <summary>
    ''' A double-click goes through subタグ処理, so the box's Tag decides which item's home-key handling
    ''' runs.
    ''' </summary>
    Private Sub txtランクF_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtランクF.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Checks the From box when it loses focus, unless the previous box was flagged by
    ''' gblnChk_Cancel or this box's NnsErrValue is set. An empty box is refilled with item 5's
    ''' initial From value and marked as an error.
    ''' </summary>
    Private Sub txtランクF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtランクF.LostFocus

        ModH1003KT_Main.gblnERR_On = False
        ModH1003KT_Main.gconCONTROL = Me.ActiveControl
        '戻るボタンを押さない場合
        If ModH1003KT_Main.gblnChk_Cancel Or txtランクF.NnsErrValue = True Then
        Else

            ' In Visual Basic an empty string compares equal to Nothing, so a cleared box takes
            ' this branch too.
            If txtランクF.Text = Nothing Then
                txtランクF.Text = ModH1003KT_Main.gudt項目Data(5).mlngInitFrom
                ModH1003KT_Main.gblnERR_On = True
            End If

            ' The copy happens only after Enter in txtランクF_KeyDown set gblnFromTo, so tabbing out
            ' with a value does not overwrite the To box.
            If ModH1003KT_Main.gblnFromTo Then
                txtランクT.Text = txtランクF.Text
            End If
        End If

        ' Cleared on every exit, so one Enter causes at most one copy; the cancel flag passes this
        ' box's error state on to the next LostFocus.
        ModH1003KT_Main.gblnFromTo = False
        ModH1003KT_Main.gblnChk_Cancel = txtランクF.NnsErrValue
    End Sub

    Private Sub txtランクT_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtランクT.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Checks the To box: an empty box takes item 5's initial To value, then the From/To order is
    ''' checked. Any error keeps focus on the To box.
    ''' </summary>
    Private Sub txtランクT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtランクT.LostFocus

        ModH1003KT_Main.gblnERR_On = False
        ModH1003KT_Main.gconCONTROL = Me.ActiveControl
        '戻るボタンを押さない場合
        If ModH1003KT_Main.gblnChk_Cancel Or txtランクT.NnsErrValue = True Then
        Else


            If txtランクT.Text = Nothing Then
                txtランクT.Text = ModH1003KT_Main.gudt項目Data(5).mlngInitTo
                txtランクT.Focus()
                ModH1003KT_Main.gblnERR_On = True
            End If


            ' CInt throws if either box holds non-numeric text. From 5 and To 3 shows the range
            ' message; From 3 and To 5 clears it.
            If CInt(txtランクF.Text) > CInt(txtランクT.Text) Then
                With ModH1003KT_Main.gobjCommDB
                    ' If message 16,16 cannot be loaded, mcntFPstrMsg keeps its previous text,
                    ' which is still displayed in slot 5.
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    Call CntFP.cntsubFP_Disp(5)
                    txtランクT.Focus()
                    ModH1003KT_Main.gblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                Call CntFP.cntsubFP_Disp(5)
                ' This also clears the error flag set above when an empty To box was refilled, so
                ' a refilled box with a valid range ends without an error.
                ModH1003KT_Main.gblnERR_On = False
            End If
        End If
        ModH1003KT_Main.gblnChk_Cancel = txtランクT.NnsErrValue
    End Sub

    ''' <summary>
    ''' Arms the From-to-To copy only when item 5 allows copying, the key is Enter, and the text has
    ''' a nonzero leading number; "0" or "abc" give Val 0 and arm nothing.
    ''' </summary>
    Private Sub txtランクF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtランクF.KeyDown

        If ModH1003KT_Main.gudt項目Data(5).mintCopyFlag = 1 Then        'コピー処理を行う場合
            If e.KeyCode = System.Windows.Forms.Keys.Enter Then         'ENTERキーの入力時

                If txtランクF.Text = Nothing Then
                    '処理なし

                Else
                    If Val(txtランクF.Text) <> 0 Then

                        ModH1003KT_Main.gblnFromTo = True

                    End If
                End If
            End If
        End If
    End Sub

    Private Sub lblランク_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblランク.MouseClick

        ' When mintToTxtFlag is 1, label clicks are ignored.
        If ModH1003KT_Main.gudt項目Data(5).mintToTxtFlag = 1 Then Exit Sub

        Call subタグ処理()

    End Sub

    Private Sub cboランクF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboランクF.DropDown

        ' The combo is moved and resized on every drop-down, to 152 px right of the item's
        ' position at 146 x 20, in line with the result labels of the other rows.
        Call cboランクF.SetBounds(ModH1003KT_Main.gudt項目Data(5).mintPosX + 152, ModH1003KT_Main.gudt項目Data(5).mintPosY, 146, 20)
        cboランクF.MaxDropDownItems = 10

    End Sub
End Class
