Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

#Region "画面項目セット"

    ''' <summary>
    '''<br>Note       :   画面の項目の初期表示処理</br>
    '''</summary>
    Private Sub sub画面項目セット処理()

        ' Lays out every search-range row from the item settings. gudt項目Data(0) holds the header
        ' title, and each later element holds one field. The Case number below is the element
        ' index, so each control set is tied to a fixed slot. A row is set up only when its
        ' mintFlag is 1. Rows 24, 25 and 34 also react to 10 and 11. Any other value leaves that
        ' row's controls exactly as they were. Apart from a few explicit False assignments, this
        ' method only turns controls on and never hides a row shown earlier. gudtチェックボックス項目Data
        ' and gudtラジオボックス項目Data are read at indexes 1 and 2 with no length check, so each needs at
        ' least three elements or an IndexOutOfRangeException is thrown.
        Dim intCnt As Integer

        ' RTrim drops only trailing spaces, so leading spaces in mstrMemo1 stay in the title.
        ' RTrim of Nothing returns an empty string, so an unset memo gives an empty title rather
        ' than an exception.
        gHeaderTitle = RTrim(gudt項目Data(0).mstrMemo1)

        ' ラベル、テキストボックスの割り当て

        For intCnt = 1 To (gintMax項目 / 2)
            '.ラベル・テキストボックスの割り当て

            Select Case (intCnt)
                ' The loop bound gintMax項目 / 2 is a Double, because "/" always divides in floating
                ' point. It is converted to Integer once, when the loop starts, and halves round
                ' to even: 74 gives 37, 75 (37.5) gives 38, and 73 (36.5) gives 36. Cases exist
                ' for 1 through 37, so passes above 37 match no Case. A bound below a Case number
                ' leaves that row unset.
                Case 1
                    '●郵便番号

                    If gudt項目Data(intCnt).mintFlag = 1 Then

                        ' The leading label's caption is the row's mstrName, so the name shown on
                        ' screen comes from the settings for every row.
                        lbl郵便番号.Text = gudt項目Data(intCnt).mstrName
                        ' Each row uses two consecutive tab positions. From gets mintIndex * 2 - 1
                        ' and To gets mintIndex * 2, so mintIndex 4 gives 7 and 8, and mintIndex 5
                        ' gives 9 and 10. mintIndex therefore sets the order of rows, and the two
                        ' boxes of one row always stay adjacent. A mintIndex of 0 would give -1
                        ' for From, which Control.TabIndex rejects with
                        ' ArgumentOutOfRangeException. Two rows with the same mintIndex get equal
                        ' tab indexes. TabIndex only orders controls inside the same parent.
                        txt郵便番号F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        ' Any non-zero mintTabStop keeps the box in the tab cycle, and only 0
                        ' removes it. The To box gets its tab settings even when it stays hidden
                        ' below, and a hidden control never receives focus from Tab.
                        txt郵便番号F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        ' The To box takes the even tab position right after its From box. The
                        ' KeyDown handler moves with SelectNextControl in tab order with
                        ' tabStopOnly set for the Up and Down keys, so the arrow keys follow these
                        ' same positions and pass over any box whose TabStop is cleared here.
                        txt郵便番号T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        ' mintTabStop is also read by subTextBox_GotFocus for boxes held in
                        ' gcntTextBox. A box with mintTabStop 0 that still gets focus, for example
                        ' by a mouse click, raises gblnChk_Cancel and hands focus to the next
                        ' control. Clearing TabStop here and that handler together keep such a row
                        ' from holding focus.
                        txt郵便番号T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        ' Both boxes take one value, mintNnsMaxByte, for NnsMaxByte and for
                        ' MaxLength. The From and To sides therefore always accept the same
                        ' length, and the two limits on one box always match.
                        txt郵便番号F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        ' The postcode boxes are gcntTextBox slots 1 and 2. (1 + 1) \ 2 and (2 +
                        ' 1) \ 2 both give 1, the element this Case reads. The GotFocus and Home
                        ' key handlers apply the same pairing to a focused box's Tag to find its
                        ' item, and lblMemo1 and mintHome come from that item.
                        txt郵便番号T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        ' MaxLength limits only what the user types. Text assigned from code is
                        ' not cut to it. A negative mintNnsMaxByte makes the MaxLength setter
                        ' throw ArgumentOutOfRangeException.
                        txt郵便番号F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt郵便番号T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        ' Every control in the row shares mintPosY as its Top, so changing that
                        ' one setting moves the whole row.
                        lbl郵便番号.Top = gudt項目Data(intCnt).mintPosY
                        ' The From box, its combo and the To side share one Top, so a row never
                        ' splits across two lines. Two items whose mintPosY values are equal, or
                        ' closer than a row's height, draw over each other.
                        txt郵便番号F.Top = gudt項目Data(intCnt).mintPosY
                        ' cbo郵便番号F and cbo郵便番号T are positioned, but no line in this Case sets
                        ' their visibility, so they appear only if they were already visible.
                        cbo郵便番号F.Top = gudt項目Data(intCnt).mintPosY
                        lbl郵便番号から.Top = gudt項目Data(intCnt).mintPosY
                        txt郵便番号T.Top = gudt項目Data(intCnt).mintPosY
                        cbo郵便番号T.Top = gudt項目Data(intCnt).mintPosY

                        ' Left positions are fixed offsets from mintPosX: +152 for the From box,
                        ' +277 for the From combo, +297 for から, +320 for the To box and +445 for
                        ' the To combo. With mintPosX 10 these become 10, 162, 287, 307, 330 and
                        ' 455. The To side sits exactly 168 to the right of the From side (320 -
                        ' 152 and 445 - 277). The 125-pixel gap before each combo and the 20-pixel
                        ' gap before から limit how wide those controls can be without overlapping.
                        lbl郵便番号.Left = gudt項目Data(intCnt).mintPosX
                        ' Example with mintPosX 40: the label starts at 40, the From box at 192,
                        ' the From combo at 317, から at 337, the To box at 360 and the To combo at
                        ' 485.
                        txt郵便番号F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo郵便番号F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl郵便番号から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt郵便番号T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo郵便番号T.Left = gudt項目Data(intCnt).mintPosX + 445

                        ' The F and T hint labels sit 21 below the row, each aligned with its own
                        ' text box at +152 and +320.
                        lbl郵便番号F.Top = gudt項目Data(intCnt).mintPosY + 21
                        ' With mintPosY 100 the row sits at 100 and both hint labels at 121. The
                        ' next item's mintPosY needs to leave room for that second line, or the
                        ' labels are drawn into the following row.
                        lbl郵便番号T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl郵便番号F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl郵便番号T.Left = gudt項目Data(intCnt).mintPosX + 320
                        ' Both hint labels are cleared here, and nothing in this method fills
                        ' them, so text from a previous run does not survive this setup.
                        lbl郵便番号F.Text = Nothing
                        lbl郵便番号T.Text = Nothing


                        lbl郵便番号.Visible = True
                        ' The leading label and the From box are switched on for every flag-1 row,
                        ' whatever mintToTxtFlag or the note flag holds.
                        txt郵便番号F.Visible = True
                        ' lbl郵便番号F becomes visible here for every note flag, so the note check
                        ' below cannot hide it.
                        lbl郵便番号F.Visible = True

                        ' Note flags 1 and 2 skip the branch. For any other value, the To hint
                        ' label is shown only when the row is a range (mintToTxtFlag = 1). Setting
                        ' lbl郵便番号F visible again there has no further effect.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Or gudt項目Data(intCnt).mintNoteFlag = 1 Then

                        Else
                            lbl郵便番号F.Visible = True
                            If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                lbl郵便番号T.Visible = True
                            End If
                        End If

                        ' から and the To box appear only for mintToTxtFlag = 1. Any other value
                        ' gives a single-value row with only the From box.
                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl郵便番号から.Visible = True
                            txt郵便番号T.Visible = True
                        End If
                    End If

                ' The store row's boxes are gcntTextBox slots 3 and 4, and both slot numbers pair
                ' to element 2 by (n + 1) \ 2.
                Case 2
                    '●加入店舗

                    If gudt項目Data(intCnt).mintFlag = 1 Then

                        ' Uses the same offsets as the postcode row. Here the combos are made
                        ' visible together with their text boxes, the To combo only for a range.
                        lbl加入店舗.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 2 gives tab positions 3 and 4, so when both rows
                        ' share a parent this pair follows a row whose mintIndex 1 gave 1 and 2.
                        txt加入店舗F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt加入店舗F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt加入店舗T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt加入店舗T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt加入店舗F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt加入店舗F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt加入店舗T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt加入店舗T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl加入店舗.Top = gudt項目Data(intCnt).mintPosY
                        txt加入店舗F.Top = gudt項目Data(intCnt).mintPosY
                        cbo加入店舗F.Top = gudt項目Data(intCnt).mintPosY
                        lbl加入店舗から.Top = gudt項目Data(intCnt).mintPosY
                        txt加入店舗T.Top = gudt項目Data(intCnt).mintPosY
                        cbo加入店舗T.Top = gudt項目Data(intCnt).mintPosY

                        lbl加入店舗.Left = gudt項目Data(intCnt).mintPosX
                        txt加入店舗F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo加入店舗F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl加入店舗から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt加入店舗T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo加入店舗T.Left = gudt項目Data(intCnt).mintPosX + 445


                        lbl加入店舗F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl加入店舗T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl加入店舗F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl加入店舗T.Left = gudt項目Data(intCnt).mintPosX + 320
                        ' Cleared here, and nothing in this method fills them.
                        lbl加入店舗F.Text = Nothing
                        lbl加入店舗T.Text = Nothing


                        lbl加入店舗.Visible = True
                        txt加入店舗F.Visible = True
                        cbo加入店舗F.Visible = True
                        lbl加入店舗F.Visible = True

                        ' The note flag is not read in this row. The F hint label always shows,
                        ' and the T hint label, から, the To box and the To combo all follow
                        ' mintToTxtFlag alone.
                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl加入店舗から.Visible = True
                            txt加入店舗T.Visible = True
                            ' With mintToTxtFlag 0, cbo加入店舗T keeps whatever visibility it already
                            ' had. A single-value setting therefore leaves the To combo hidden
                            ' only if it started hidden.
                            cbo加入店舗T.Visible = True
                            lbl加入店舗T.Visible = True
                        End If
                    End If

                ' The staff row's boxes are gcntTextBox slots 5 and 6, which pair to element 3.
                Case 3
                    '●担当者

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Laid out and shown exactly like the 加入店舗 row. Combos and hint labels
                        ' follow the box they sit beside, and the note flag is not consulted.
                        lbl担当者.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 3 gives tab positions 5 and 6. mintIndex 1 on another
                        ' row would put that row first, whatever its Case number or mintPosY.
                        txt担当者F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt担当者F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt担当者T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt担当者T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt担当者F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt担当者F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt担当者T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt担当者T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl担当者.Top = gudt項目Data(intCnt).mintPosY
                        txt担当者F.Top = gudt項目Data(intCnt).mintPosY
                        cbo担当者F.Top = gudt項目Data(intCnt).mintPosY
                        lbl担当者から.Top = gudt項目Data(intCnt).mintPosY
                        txt担当者T.Top = gudt項目Data(intCnt).mintPosY
                        cbo担当者T.Top = gudt項目Data(intCnt).mintPosY

                        lbl担当者.Left = gudt項目Data(intCnt).mintPosX
                        txt担当者F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo担当者F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl担当者から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt担当者T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo担当者T.Left = gudt項目Data(intCnt).mintPosX + 445


                        lbl担当者F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl担当者T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl担当者F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl担当者T.Left = gudt項目Data(intCnt).mintPosX + 320
                        ' Assigning Nothing to a label's Text leaves an empty string, so later
                        ' reads of lbl担当者F.Text get "" rather than Nothing.
                        lbl担当者F.Text = Nothing
                        lbl担当者T.Text = Nothing


                        lbl担当者.Visible = True
                        txt担当者F.Visible = True
                        cbo担当者F.Visible = True
                        lbl担当者F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl担当者から.Visible = True
                            txt担当者T.Visible = True
                            cbo担当者T.Visible = True
                            lbl担当者T.Visible = True
                        End If
                    End If

                ' The district row's boxes are gcntTextBox slots 7 and 8, which pair to element 4.
                Case 4
                    '●地区

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same handling as the 加入店舗 row. Every To-side control, including lbl地区T,
                        ' depends only on mintToTxtFlag.
                        lbl地区.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 10 gives tab positions 19 and 20. Tab order follows
                        ' mintIndex, not the Case number, so this row can be reached before or
                        ' after the staff row.
                        txt地区F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt地区F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt地区T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt地区T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt地区F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt地区F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt地区T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt地区T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl地区.Top = gudt項目Data(intCnt).mintPosY
                        txt地区F.Top = gudt項目Data(intCnt).mintPosY
                        cbo地区F.Top = gudt項目Data(intCnt).mintPosY
                        lbl地区から.Top = gudt項目Data(intCnt).mintPosY
                        txt地区T.Top = gudt項目Data(intCnt).mintPosY
                        cbo地区T.Top = gudt項目Data(intCnt).mintPosY


                        lbl地区.Left = gudt項目Data(intCnt).mintPosX
                        txt地区F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo地区F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl地区から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt地区T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo地区T.Left = gudt項目Data(intCnt).mintPosX + 445

                        ' Example: mintPosY 60 puts the row at 60 and both hint labels at 81.
                        lbl地区F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl地区T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl地区F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl地区T.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl地区F.Text = Nothing
                        lbl地区T.Text = Nothing


                        lbl地区.Visible = True
                        txt地区F.Visible = True
                        cbo地区F.Visible = True
                        lbl地区F.Visible = True

                        ' Only exactly 1 opens the To side. mintToTxtFlag 0 and mintToTxtFlag 2
                        ' both give a single-value row here.
                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl地区から.Visible = True
                            txt地区T.Visible = True
                            cbo地区T.Visible = True
                            lbl地区T.Visible = True
                        End If
                    End If

                ' The rank row's boxes are gcntTextBox slots 9 and 10, which pair to element 5.
                Case 5
                    '●ランク

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' This row has no combos, and its hint labels are not placed. Only the
                        ' leading label, the two boxes and から are positioned.
                        lblランク.Text = gudt項目Data(intCnt).mstrName
                        txtランクF.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txtランクF.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txtランクT.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txtランクT.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txtランクF.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txtランクT.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txtランクF.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txtランクT.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lblランク.Top = gudt項目Data(intCnt).mintPosY
                        txtランクF.Top = gudt項目Data(intCnt).mintPosY
                        lblランクから.Top = gudt項目Data(intCnt).mintPosY
                        txtランクT.Top = gudt項目Data(intCnt).mintPosY

                        ' There are no combos in this row, so nothing is placed at +277 or +445.
                        ' から and the To box still use +297 and +320, so To boxes of rows with the
                        ' same mintPosX line up in one column with those of the combo rows.
                        lblランク.Left = gudt項目Data(intCnt).mintPosX
                        txtランクF.Left = gudt項目Data(intCnt).mintPosX + 152
                        lblランクから.Left = gudt項目Data(intCnt).mintPosX + 297
                        txtランクT.Left = gudt項目Data(intCnt).mintPosX + 320

                        lblランク.Visible = True
                        txtランクF.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lblランクから.Visible = True
                            txtランクT.Visible = True
                        End If
                        ' lblランクF and lblランクT are neither positioned nor cleared in this row. Note
                        ' flag 1 hides both of them. Flag 2, or any other value, leaves their
                        ' visibility as it was.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(intCnt).mintNoteFlag = 1 Then

                            ' Nothing in this method sets these two labels visible again. Once
                            ' note flag 1 has hidden them, a later pass with another flag leaves
                            ' them hidden.
                            lblランクF.Visible = False
                            lblランクT.Visible = False
                        ElseIf gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                        End If
                    End If

                ' The trade-area row's boxes are gcntTextBox slots 11 and 12, which pair to
                ' element 6.
                Case 6
                    '●商圏

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' A plain two-box row with no combo, hint label or note label.
                        ' mintToTxtFlag alone decides whether から and the To box appear.
                        lbl商圏.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 6 gives tab positions 11 and 12.
                        txt商圏F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt商圏F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt商圏T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt商圏T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt商圏F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt商圏F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt商圏T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt商圏T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl商圏.Top = gudt項目Data(intCnt).mintPosY
                        txt商圏F.Top = gudt項目Data(intCnt).mintPosY
                        lbl商圏から.Top = gudt項目Data(intCnt).mintPosY
                        txt商圏T.Top = gudt項目Data(intCnt).mintPosY

                        lbl商圏.Left = gudt項目Data(intCnt).mintPosX
                        txt商圏F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl商圏から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt商圏T.Left = gudt項目Data(intCnt).mintPosX + 320

                        ' For mintToTxtFlag 0 only the label and the From box appear. The To box
                        ' still receives its tab position and MaxLength above, so those settings
                        ' are in place whenever it is visible.
                        lbl商圏.Visible = True
                        txt商圏F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl商圏から.Visible = True
                            txt商圏T.Visible = True
                        End If
                    End If

                ' The extraction-list row's boxes are gcntTextBox slots 13 and 14, which pair to
                ' element 7.
                Case 7
                    '●抽出リスト

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same plain two-box layout as the 商圏 row.
                        lbl抽出リスト.Text = gudt項目Data(intCnt).mstrName
                        txt抽出リストF.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt抽出リストF.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt抽出リストT.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt抽出リストT.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt抽出リストF.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt抽出リストT.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        ' MaxLength counts characters, so a full-width character uses one of the
                        ' mintNnsMaxByte places here whatever its byte width.
                        txt抽出リストF.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt抽出リストT.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl抽出リスト.Top = gudt項目Data(intCnt).mintPosY
                        txt抽出リストF.Top = gudt項目Data(intCnt).mintPosY
                        lbl抽出リストから.Top = gudt項目Data(intCnt).mintPosY
                        txt抽出リストT.Top = gudt項目Data(intCnt).mintPosY

                        lbl抽出リスト.Left = gudt項目Data(intCnt).mintPosX
                        txt抽出リストF.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl抽出リストから.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt抽出リストT.Left = gudt項目Data(intCnt).mintPosX + 320

                        lbl抽出リスト.Visible = True
                        txt抽出リストF.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl抽出リストから.Visible = True
                            txt抽出リストT.Visible = True
                        End If
                    End If

                ' The birth-month row's boxes are gcntTextBox slots 15 and 16, which pair to
                ' element 8.
                Case 8
                    '●誕生月

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same plain two-box layout as the 商圏 row.
                        lbl誕生月.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 8 gives tab positions 15 and 16.
                        txt誕生月F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt誕生月F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt誕生月T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt誕生月T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt誕生月F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt誕生月T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt誕生月F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt誕生月T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl誕生月.Top = gudt項目Data(intCnt).mintPosY
                        txt誕生月F.Top = gudt項目Data(intCnt).mintPosY
                        lbl誕生月から.Top = gudt項目Data(intCnt).mintPosY
                        txt誕生月T.Top = gudt項目Data(intCnt).mintPosY

                        lbl誕生月.Left = gudt項目Data(intCnt).mintPosX
                        txt誕生月F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl誕生月から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt誕生月T.Left = gudt項目Data(intCnt).mintPosX + 320

                        lbl誕生月.Visible = True
                        txt誕生月F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl誕生月から.Visible = True
                            txt誕生月T.Visible = True
                        End If
                    End If

                ' The gender row's boxes are gcntTextBox slots 17 and 18, which pair to element 9.
                Case 9
                    '●性別

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Two boxes and a single note label. No combo or From/To hint label is
                        ' placed here.
                        lbl性別.Text = gudt項目Data(intCnt).mstrName
                        txt性別F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt性別F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt性別T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt性別T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt性別F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt性別T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt性別F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt性別T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl性別.Top = gudt項目Data(intCnt).mintPosY
                        txt性別F.Top = gudt項目Data(intCnt).mintPosY
                        lbl性別から.Top = gudt項目Data(intCnt).mintPosY
                        txt性別T.Top = gudt項目Data(intCnt).mintPosY

                        lbl性別.Left = gudt項目Data(intCnt).mintPosX
                        txt性別F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl性別から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt性別T.Left = gudt項目Data(intCnt).mintPosX + 320

                        ' The note label sits under the From box, 21 below the row, and is emptied
                        ' before the note flag is read.
                        lbl性別Note.Top = gudt項目Data(intCnt).mintPosY + 21
                        ' Example: mintPosX 10 and mintPosY 200 put the note label at Left 162 and
                        ' Top 221. That is under the From box, where the combo rows place their F
                        ' hint label.
                        lbl性別Note.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl性別Note.Text = Nothing

                        lbl性別.Visible = True
                        txt性別F.Visible = True
                        ' Here too only mintToTxtFlag 1 shows から and the To box. The note label's
                        ' visibility depends only on the note flag, not on whether the row is a
                        ' range.
                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl性別から.Visible = True
                            txt性別T.Visible = True
                        End If

                        ' Only note flag 1 shows the note label and fills it from
                        ' mstrNoteContents. The clearing above must stay before this assignment,
                        ' or the note text would be wiped. Flag 2, or any other value, leaves the
                        ' label empty with its visibility unchanged.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(intCnt).mintNoteFlag = 1 Then
                            lbl性別Note.Visible = True
                            lbl性別Note.Text = gudt項目Data(intCnt).mstrNoteContents
                        End If
                    End If

                ' The marriage row's boxes are gcntTextBox slots 19 and 20, which pair to element
                ' 10.
                Case 10
                    '●結婚

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same layout and note-label handling as the 性別 row.
                        lbl結婚.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 10 gives tab positions 19 and 20.
                        txt結婚F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt結婚F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt結婚T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt結婚T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt結婚F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt結婚T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt結婚F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt結婚T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl結婚.Top = gudt項目Data(intCnt).mintPosY
                        txt結婚F.Top = gudt項目Data(intCnt).mintPosY
                        lbl結婚から.Top = gudt項目Data(intCnt).mintPosY
                        txt結婚T.Top = gudt項目Data(intCnt).mintPosY

                        lbl結婚.Left = gudt項目Data(intCnt).mintPosX
                        txt結婚F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl結婚から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt結婚T.Left = gudt項目Data(intCnt).mintPosX + 320

                        ' Placed 21 below the row under the From box, and emptied before the note
                        ' flag below is read.
                        lbl結婚Note.Top = gudt項目Data(intCnt).mintPosY + 21
                        ' Same offsets as the gender note: 21 below the row and 152 to the right
                        ' of mintPosX.
                        lbl結婚Note.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl結婚Note.Text = Nothing

                        lbl結婚.Visible = True
                        txt結婚F.Visible = True
                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl結婚から.Visible = True
                            txt結婚T.Visible = True
                        End If

                        ' Only note flag 1 shows and fills lbl結婚Note. Any other value leaves it
                        ' empty and its visibility as it was.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(intCnt).mintNoteFlag = 1 Then
                            lbl結婚Note.Visible = True
                            lbl結婚Note.Text = gudt項目Data(intCnt).mstrNoteContents
                        End If
                    End If

                ' The occupation row's boxes are gcntTextBox slots 21 and 22, which pair to
                ' element 11.
                Case 11
                    '●職業

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same plain two-box layout as the 商圏 row. No note label or hint label is
                        ' placed.
                        lbl職業.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 11 gives tab positions 21 and 22.
                        txt職業F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt職業F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt職業T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt職業T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt職業F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt職業T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt職業F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt職業T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl職業.Top = gudt項目Data(intCnt).mintPosY
                        txt職業F.Top = gudt項目Data(intCnt).mintPosY
                        lbl職業から.Top = gudt項目Data(intCnt).mintPosY
                        txt職業T.Top = gudt項目Data(intCnt).mintPosY

                        lbl職業.Left = gudt項目Data(intCnt).mintPosX
                        txt職業F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl職業から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt職業T.Left = gudt項目Data(intCnt).mintPosX + 320

                        lbl職業.Visible = True
                        txt職業F.Visible = True
                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl職業から.Visible = True
                            txt職業T.Visible = True
                        End If

                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        ElseIf gudt項目Data(intCnt).mintNoteFlag = 1 Then

                        ElseIf gudt項目Data(intCnt).mintToTxtFlag = 1 Then

                        End If
                    End If

                ' The DM row's boxes are gcntTextBox slots 23 and 24, which pair to element 12.
                Case 12
                    '●DM発行

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same layout and note-label handling as the 性別 row.
                        lblDM発行.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 12 gives tab positions 23 and 24.
                        txtDM発行F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txtDM発行F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txtDM発行T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txtDM発行T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txtDM発行F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txtDM発行T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txtDM発行F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txtDM発行T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lblDM発行.Top = gudt項目Data(intCnt).mintPosY
                        txtDM発行F.Top = gudt項目Data(intCnt).mintPosY
                        lblDM発行から.Top = gudt項目Data(intCnt).mintPosY
                        txtDM発行T.Top = gudt項目Data(intCnt).mintPosY

                        lblDM発行.Left = gudt項目Data(intCnt).mintPosX
                        txtDM発行F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lblDM発行から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txtDM発行T.Left = gudt項目Data(intCnt).mintPosX + 320

                        ' Emptied here and filled below only for note flag 1, so the clear must
                        ' come first.
                        lblDM発行Note.Top = gudt項目Data(intCnt).mintPosY + 21
                        lblDM発行Note.Left = gudt項目Data(intCnt).mintPosX + 152
                        lblDM発行Note.Text = Nothing

                        lblDM発行.Visible = True
                        txtDM発行F.Visible = True
                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lblDM発行から.Visible = True
                            txtDM発行T.Visible = True
                        End If

                        ' Only note flag 1 shows lblDM発行Note with mstrNoteContents. Other values
                        ' leave it empty and its visibility unchanged.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then
                        ElseIf gudt項目Data(intCnt).mintNoteFlag = 1 Then
                            lblDM発行Note.Visible = True
                            lblDM発行Note.Text = gudt項目Data(intCnt).mstrNoteContents
                        End If
                    End If

                ' The join-date row's boxes are gcntTextBox slots 25 and 26, which pair to element
                ' 13.
                Case 13
                    '●入会日付

                    If gudt項目Data(intCnt).mintFlag = 1 Then

                        ' Date rows carry a combo beside each box but no hint labels. The From
                        ' combo shows with the From box, and the To combo shows only for a range.
                        lbl入会日付.Text = gudt項目Data(intCnt).mstrName
                        txt入会日付F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt入会日付F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt入会日付T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt入会日付T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt入会日付F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt入会日付T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt入会日付F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt入会日付T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl入会日付.Top = gudt項目Data(intCnt).mintPosY
                        txt入会日付F.Top = gudt項目Data(intCnt).mintPosY
                        cbo入会日付F.Top = gudt項目Data(intCnt).mintPosY
                        lbl入会日付から.Top = gudt項目Data(intCnt).mintPosY
                        txt入会日付T.Top = gudt項目Data(intCnt).mintPosY
                        cbo入会日付T.Top = gudt項目Data(intCnt).mintPosY

                        lbl入会日付.Left = gudt項目Data(intCnt).mintPosX
                        txt入会日付F.Left = gudt項目Data(intCnt).mintPosX + 152
                        ' Example with mintPosX 0: the label is at 0, the From box at 152, the
                        ' From combo at 277, から at 297, the To box at 320 and the To combo at 445.
                        cbo入会日付F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl入会日付から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt入会日付T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo入会日付T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl入会日付.Visible = True
                        txt入会日付F.Visible = True
                        ' In every flag-1 date row the From combo is shown with the From box,
                        ' while the To combo waits for mintToTxtFlag 1. A single-date row
                        ' therefore shows one box with one combo.
                        cbo入会日付F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl入会日付から.Visible = True
                            txt入会日付T.Visible = True
                            cbo入会日付T.Visible = True
                        End If
                    End If

                ' The expiry-date row's boxes are gcntTextBox slots 57 and 58, which pair to
                ' element 29. Select Case matches by value, so this block runs on the 29th pass,
                ' after element 28.
                Case 29
                    '●有効日付

                    If gudt項目Data(intCnt).mintFlag = 1 Then

                        ' Handled like the 入会日付 row. This block is element 29 even though it sits
                        ' after element 13.
                        lbl有効日付.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 29 gives tab positions 57 and 58. Tab order still
                        ' follows mintIndex alone, so this row can come anywhere in the cycle.
                        txt有効日付F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt有効日付F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt有効日付T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt有効日付T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt有効日付F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt有効日付T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt有効日付F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt有効日付T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl有効日付.Top = gudt項目Data(intCnt).mintPosY
                        txt有効日付F.Top = gudt項目Data(intCnt).mintPosY
                        cbo有効日付F.Top = gudt項目Data(intCnt).mintPosY
                        lbl有効日付から.Top = gudt項目Data(intCnt).mintPosY
                        txt有効日付T.Top = gudt項目Data(intCnt).mintPosY
                        cbo有効日付T.Top = gudt項目Data(intCnt).mintPosY

                        lbl有効日付.Left = gudt項目Data(intCnt).mintPosX
                        txt有効日付F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo有効日付F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl有効日付から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt有効日付T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo有効日付T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl有効日付.Visible = True
                        txt有効日付F.Visible = True
                        cbo有効日付F.Visible = True

                        ' Only mintToTxtFlag 1 shows the To box and its combo together. Any other
                        ' value leaves both as they were.
                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl有効日付から.Visible = True
                            txt有効日付T.Visible = True
                            cbo有効日付T.Visible = True
                        End If
                    End If

                ' The tally-period row's boxes are gcntTextBox slots 27 and 28, which pair to
                ' element 14.
                Case 14
                    '●集計期間

                    If gudt項目Data(intCnt).mintFlag = 1 Then

                        ' Same date-row layout as 入会日付: combos beside both boxes, no hint labels.
                        lbl集計期間.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 14 gives tab positions 27 and 28.
                        txt集計期間F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt集計期間F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt集計期間T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt集計期間T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt集計期間F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt集計期間T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt集計期間F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt集計期間T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl集計期間.Top = gudt項目Data(intCnt).mintPosY
                        txt集計期間F.Top = gudt項目Data(intCnt).mintPosY
                        cbo集計期間F.Top = gudt項目Data(intCnt).mintPosY
                        lbl集計期間から.Top = gudt項目Data(intCnt).mintPosY
                        txt集計期間T.Top = gudt項目Data(intCnt).mintPosY
                        cbo集計期間T.Top = gudt項目Data(intCnt).mintPosY

                        lbl集計期間.Left = gudt項目Data(intCnt).mintPosX
                        txt集計期間F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo集計期間F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl集計期間から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt集計期間T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo集計期間T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl集計期間.Visible = True
                        txt集計期間F.Visible = True
                        cbo集計期間F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl集計期間から.Visible = True
                            txt集計期間T.Visible = True
                            cbo集計期間T.Visible = True
                        End If
                    End If

                ' The last-visit row's boxes are gcntTextBox slots 29 and 30, which pair to
                ' element 15.
                Case 15
                    '●最終来店日

                    If gudt項目Data(intCnt).mintFlag = 1 Then

                        ' Same date-row layout as 入会日付.
                        lbl最終来店日.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 15 gives tab positions 29 and 30.
                        txt最終来店日F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt最終来店日F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt最終来店日T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt最終来店日T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt最終来店日F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt最終来店日T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt最終来店日F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt最終来店日T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl最終来店日.Top = gudt項目Data(intCnt).mintPosY
                        txt最終来店日F.Top = gudt項目Data(intCnt).mintPosY
                        cbo最終来店日F.Top = gudt項目Data(intCnt).mintPosY
                        lbl最終来店日から.Top = gudt項目Data(intCnt).mintPosY
                        txt最終来店日T.Top = gudt項目Data(intCnt).mintPosY
                        cbo最終来店日T.Top = gudt項目Data(intCnt).mintPosY

                        lbl最終来店日.Left = gudt項目Data(intCnt).mintPosX
                        txt最終来店日F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo最終来店日F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl最終来店日から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt最終来店日T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo最終来店日T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl最終来店日.Visible = True
                        txt最終来店日F.Visible = True
                        cbo最終来店日F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl最終来店日から.Visible = True
                            txt最終来店日T.Visible = True
                            cbo最終来店日T.Visible = True
                        End If
                    End If

                ' The period-purchase row's boxes are gcntTextBox slots 31 and 32, which pair to
                ' element 16.
                Case 16
                    '●期間買上額

                    If gudt項目Data(intCnt).mintFlag = 1 Then

                        ' Same plain two-box layout as the 商圏 row.
                        lbl期間買上額.Text = gudt項目Data(intCnt).mstrName
                        txt期間買上額F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt期間買上額F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt期間買上額T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt期間買上額T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt期間買上額F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt期間買上額T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        ' MaxLength counts every typed character, including any separator or sign,
                        ' so an amount of 7 digits with a comma needs a limit of at least 9.
                        txt期間買上額F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt期間買上額T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl期間買上額.Top = gudt項目Data(intCnt).mintPosY
                        txt期間買上額F.Top = gudt項目Data(intCnt).mintPosY
                        lbl期間買上額から.Top = gudt項目Data(intCnt).mintPosY
                        txt期間買上額T.Top = gudt項目Data(intCnt).mintPosY

                        lbl期間買上額.Left = gudt項目Data(intCnt).mintPosX
                        txt期間買上額F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl期間買上額から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt期間買上額T.Left = gudt項目Data(intCnt).mintPosX + 320


                        lbl期間買上額.Visible = True
                        txt期間買上額F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl期間買上額から.Visible = True
                            txt期間買上額T.Visible = True
                        End If
                    End If

                ' The first free-category row's boxes are gcntTextBox slots 33 and 34, which pair
                ' to element 17.
                Case 17
                    '●自由区分１

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' A free-category row, laid out like the 加入店舗 row with combos and hint
                        ' labels. Unlike that row, the T hint label also depends on the note flag.
                        lbl自由区分1.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 17 gives tab positions 33 and 34.
                        txt自由区分1F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt自由区分1F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt自由区分1T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt自由区分1T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt自由区分1F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分1T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分1F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分1T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl自由区分1.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分1F.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分1F.Top = gudt項目Data(intCnt).mintPosY
                        lbl自由区分1から.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分1T.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分1T.Top = gudt項目Data(intCnt).mintPosY

                        lbl自由区分1.Left = gudt項目Data(intCnt).mintPosX
                        txt自由区分1F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo自由区分1F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl自由区分1から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt自由区分1T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo自由区分1T.Left = gudt項目Data(intCnt).mintPosX + 445

                        ' Example: mintPosY 300 and mintPosX 20 put lbl自由区分1F at 321, 172 and
                        ' lbl自由区分1T at 321, 340, each directly under its box.
                        lbl自由区分1F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分1T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分1F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl自由区分1T.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl自由区分1F.Text = Nothing
                        lbl自由区分1T.Text = Nothing

                        lbl自由区分1.Visible = True
                        txt自由区分1F.Visible = True
                        cbo自由区分1F.Visible = True
                        ' lbl自由区分1F becomes visible here for every note flag, so the check below
                        ' only decides lbl自由区分1T.
                        lbl自由区分1F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl自由区分1から.Visible = True
                            txt自由区分1T.Visible = True
                            cbo自由区分1T.Visible = True
                        End If

                        ' lbl自由区分1T shows only when the note flag is neither 1 nor 2 and
                        ' mintToTxtFlag is 1. Note flags 1 and 2 leave it as it was.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then
                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then
                            Else
                                lbl自由区分1F.Visible = True
                                ' Worked cases: note flag 0 with mintToTxtFlag 1 shows lbl自由区分1T.
                                ' Note flag 0 with mintToTxtFlag 0 leaves it as it was. Note flag
                                ' 1 with mintToTxtFlag 1 also leaves it as it was, so the To box
                                ' can appear without its hint label.
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl自由区分1T.Visible = True
                                End If
                            End If
                        End If
                    End If

                ' The second free-category row's boxes are gcntTextBox slots 35 and 36, which pair
                ' to element 18.
                Case 18
                    '●自由区分２

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same handling as 自由区分1. The F hint label always shows, and the T hint
                        ' label needs a note flag other than 1 or 2 together with mintToTxtFlag =
                        ' 1.
                        lbl自由区分2.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 18 gives tab positions 35 and 36.
                        txt自由区分2F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt自由区分2F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt自由区分2T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt自由区分2T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt自由区分2F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分2T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分2F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分2T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl自由区分2.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分2F.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分2F.Top = gudt項目Data(intCnt).mintPosY
                        lbl自由区分2から.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分2T.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分2T.Top = gudt項目Data(intCnt).mintPosY

                        lbl自由区分2.Left = gudt項目Data(intCnt).mintPosX
                        txt自由区分2F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo自由区分2F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl自由区分2から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt自由区分2T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo自由区分2T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl自由区分2F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分2T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分2F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl自由区分2T.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl自由区分2F.Text = Nothing
                        lbl自由区分2T.Text = Nothing

                        lbl自由区分2.Visible = True
                        txt自由区分2F.Visible = True
                        cbo自由区分2F.Visible = True
                        lbl自由区分2F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl自由区分2から.Visible = True
                            txt自由区分2T.Visible = True
                            cbo自由区分2T.Visible = True
                        End If

                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then
                            Else
                                lbl自由区分2F.Visible = True
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl自由区分2T.Visible = True
                                End If
                            End If
                        End If
                    End If

                ' The third free-category row's boxes are gcntTextBox slots 37 and 38, which pair
                ' to element 19.
                Case 19
                    '●自由区分３

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same handling as 自由区分1. The F hint label always shows, and the T hint
                        ' label needs a note flag other than 1 or 2 together with mintToTxtFlag =
                        ' 1.
                        lbl自由区分3.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 19 gives tab positions 37 and 38.
                        txt自由区分3F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt自由区分3F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt自由区分3T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt自由区分3T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt自由区分3F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分3T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分3F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分3T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl自由区分3.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分3F.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分3F.Top = gudt項目Data(intCnt).mintPosY
                        lbl自由区分3から.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分3T.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分3T.Top = gudt項目Data(intCnt).mintPosY

                        lbl自由区分3.Left = gudt項目Data(intCnt).mintPosX
                        txt自由区分3F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo自由区分3F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl自由区分3から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt自由区分3T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo自由区分3T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl自由区分3F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分3T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分3F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl自由区分3T.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl自由区分3F.Text = Nothing
                        lbl自由区分3T.Text = Nothing

                        lbl自由区分3.Visible = True
                        txt自由区分3F.Visible = True
                        cbo自由区分3F.Visible = True
                        lbl自由区分3F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl自由区分3から.Visible = True
                            txt自由区分3T.Visible = True
                            cbo自由区分3T.Visible = True
                        End If

                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then
                            Else
                                lbl自由区分3F.Visible = True
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl自由区分3T.Visible = True
                                End If
                            End If
                        End If
                    End If

                ' The fourth free-category row's boxes are gcntTextBox slots 39 and 40, which pair
                ' to element 20.
                Case 20
                    '●自由区分４

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same handling as 自由区分1. The F hint label always shows, and the T hint
                        ' label needs a note flag other than 1 or 2 together with mintToTxtFlag =
                        ' 1.
                        lbl自由区分4.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 20 gives tab positions 39 and 40.
                        txt自由区分4F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt自由区分4F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt自由区分4T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt自由区分4T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt自由区分4F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分4T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分4F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分4T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl自由区分4.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分4F.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分4F.Top = gudt項目Data(intCnt).mintPosY
                        lbl自由区分4から.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分4T.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分4T.Top = gudt項目Data(intCnt).mintPosY

                        lbl自由区分4.Left = gudt項目Data(intCnt).mintPosX
                        txt自由区分4F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo自由区分4F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl自由区分4から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt自由区分4T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo自由区分4T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl自由区分4F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分4T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分4F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl自由区分4T.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl自由区分4F.Text = Nothing
                        lbl自由区分4T.Text = Nothing

                        lbl自由区分4.Visible = True
                        txt自由区分4F.Visible = True
                        cbo自由区分4F.Visible = True
                        lbl自由区分4F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl自由区分4から.Visible = True
                            txt自由区分4T.Visible = True
                            cbo自由区分4T.Visible = True
                        End If

                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then
                            Else
                                lbl自由区分4F.Visible = True
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl自由区分4T.Visible = True
                                End If
                            End If
                        End If
                    End If

                ' The fifth free-category row's boxes are gcntTextBox slots 41 and 42, which pair
                ' to element 21.
                Case 21
                    '●自由区分５

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same handling as 自由区分1. The F hint label always shows, and the T hint
                        ' label needs a note flag other than 1 or 2 together with mintToTxtFlag =
                        ' 1.
                        lbl自由区分5.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 21 gives tab positions 41 and 42.
                        txt自由区分5F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt自由区分5F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt自由区分5T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt自由区分5T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt自由区分5F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分5T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分5F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分5T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl自由区分5.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分5F.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分5F.Top = gudt項目Data(intCnt).mintPosY
                        lbl自由区分5から.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分5T.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分5T.Top = gudt項目Data(intCnt).mintPosY

                        lbl自由区分5.Left = gudt項目Data(intCnt).mintPosX
                        txt自由区分5F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo自由区分5F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl自由区分5から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt自由区分5T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo自由区分5T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl自由区分5F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分5T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分5F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl自由区分5T.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl自由区分5F.Text = Nothing
                        lbl自由区分5T.Text = Nothing

                        lbl自由区分5.Visible = True
                        txt自由区分5F.Visible = True
                        cbo自由区分5F.Visible = True
                        lbl自由区分5F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl自由区分5から.Visible = True
                            txt自由区分5T.Visible = True
                            cbo自由区分5T.Visible = True
                        End If

                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then
                            Else
                                lbl自由区分5F.Visible = True
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl自由区分5T.Visible = True
                                End If
                            End If
                        End If
                    End If

                ' The sixth free-category row's boxes are gcntTextBox slots 43 and 44, which pair
                ' to element 22.
                Case 22
                    '●自由区分６

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same handling as 自由区分1. The F hint label always shows, and the T hint
                        ' label needs a note flag other than 1 or 2 together with mintToTxtFlag =
                        ' 1.
                        lbl自由区分6.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 22 gives tab positions 43 and 44.
                        txt自由区分6F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt自由区分6F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt自由区分6T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt自由区分6T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt自由区分6F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分6T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分6F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt自由区分6T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl自由区分6.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分6F.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分6F.Top = gudt項目Data(intCnt).mintPosY
                        lbl自由区分6から.Top = gudt項目Data(intCnt).mintPosY
                        txt自由区分6T.Top = gudt項目Data(intCnt).mintPosY
                        cbo自由区分6T.Top = gudt項目Data(intCnt).mintPosY

                        lbl自由区分6.Left = gudt項目Data(intCnt).mintPosX
                        txt自由区分6F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo自由区分6F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl自由区分6から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt自由区分6T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo自由区分6T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl自由区分6F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分6T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl自由区分6F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl自由区分6T.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl自由区分6F.Text = Nothing
                        lbl自由区分6T.Text = Nothing

                        lbl自由区分6.Visible = True
                        txt自由区分6F.Visible = True
                        cbo自由区分6F.Visible = True
                        lbl自由区分6F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl自由区分6から.Visible = True
                            txt自由区分6T.Visible = True
                            cbo自由区分6T.Visible = True
                        End If

                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then
                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then
                            Else
                                lbl自由区分6F.Visible = True
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl自由区分6T.Visible = True
                                End If
                            End If
                        End If
                    End If

                ' The sales-date row's boxes are gcntTextBox slots 45 and 46, which pair to
                ' element 23.
                Case 23
                    '●売上日付

                    If gudt項目Data(intCnt).mintFlag = 1 Then

                        ' Same date-row layout as 入会日付: combos beside both boxes, no hint labels.
                        lbl売上日付.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 23 gives tab positions 45 and 46.
                        txt売上日付F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt売上日付F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt売上日付T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt売上日付T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt売上日付F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上日付T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上日付F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上日付T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl売上日付.Top = gudt項目Data(intCnt).mintPosY
                        txt売上日付F.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上日付F.Top = gudt項目Data(intCnt).mintPosY
                        lbl売上日付から.Top = gudt項目Data(intCnt).mintPosY
                        txt売上日付T.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上日付T.Top = gudt項目Data(intCnt).mintPosY

                        lbl売上日付.Left = gudt項目Data(intCnt).mintPosX
                        txt売上日付F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo売上日付F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl売上日付から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt売上日付T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo売上日付T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl売上日付.Visible = True
                        txt売上日付F.Visible = True
                        cbo売上日付F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl売上日付から.Visible = True
                            txt売上日付T.Visible = True
                            cbo売上日付T.Visible = True
                        End If
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        ElseIf gudt項目Data(intCnt).mintNoteFlag = 1 Then
                        ElseIf gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                        End If
                    End If

                ' The sales-store row's boxes are gcntTextBox slots 47 and 48, which pair to
                ' element 24. mintFlag 1 runs the layout below, 10 or 11 runs the separate setup
                ' call at the end of this Case, and any other value, such as 0 or 2, runs neither.
                Case 24
                    '●売上店舗

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Laid out like the free-category rows, with combos and hint labels, plus
                        ' a button that is hidden below.
                        lbl売上店舗.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 24 gives tab positions 47 and 48.
                        txt売上店舗F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt売上店舗F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt売上店舗T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt売上店舗T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt売上店舗F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上店舗T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上店舗F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上店舗T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl売上店舗.Top = gudt項目Data(intCnt).mintPosY
                        txt売上店舗F.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上店舗F.Top = gudt項目Data(intCnt).mintPosY
                        lbl売上店舗から.Top = gudt項目Data(intCnt).mintPosY
                        txt売上店舗T.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上店舗T.Top = gudt項目Data(intCnt).mintPosY

                        lbl売上店舗.Left = gudt項目Data(intCnt).mintPosX
                        txt売上店舗F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo売上店舗F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl売上店舗から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt売上店舗T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo売上店舗T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl売上店舗F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上店舗T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上店舗F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl売上店舗T.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl売上店舗F.Text = Nothing
                        lbl売上店舗T.Text = Nothing

                        lbl売上店舗.Visible = True
                        txt売上店舗F.Visible = True
                        cbo売上店舗F.Visible = True
                        lbl売上店舗F.Visible = True
                        ' The button is hidden whenever this row is set up with flag 1, and
                        ' nothing in this method shows it.
                        btn売上店舗.Visible = False

                        ' The T hint label is not in this group. It is decided below by the note
                        ' flag as well as mintToTxtFlag.
                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl売上店舗から.Visible = True
                            txt売上店舗T.Visible = True
                            cbo売上店舗T.Visible = True
                        End If

                        ' As in the free-category rows, the F hint label is already visible. The T
                        ' hint label needs a note flag other than 1 or 2 together with
                        ' mintToTxtFlag = 1.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then

                            Else
                                lbl売上店舗F.Visible = True
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl売上店舗T.Visible = True
                                End If
                            End If
                        End If


                    End If


                    '顧客抽出区分(１：単一 or ２：範囲)

                    If gudt項目Data(intCnt).mintFlag = 10 _
                        Or gudt項目Data(intCnt).mintFlag = 11 Then

                        ' Runs only for mintFlag 10 or 11, so it never runs together with the
                        ' flag-1 block above. For those flags, the layout lines above are skipped
                        ' and only this call runs.
                        sub画面項目セット売上店舗_Sub()

                    End If

                ' The sales-department row's boxes are gcntTextBox slots 49 and 50, which pair to
                ' element 25. As in the sales-store row, mintFlag 1, 10 and 11 take different
                ' paths, and other values leave the row untouched.
                Case 25
                    '●売上部門

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Laid out like the 売上店舗 row: combos, hint labels and a button that is
                        ' hidden.
                        lbl売上部門.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 25 gives tab positions 49 and 50.
                        txt売上部門F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt売上部門F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt売上部門T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt売上部門T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt売上部門F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上部門T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上部門F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上部門T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl売上部門.Top = gudt項目Data(intCnt).mintPosY
                        txt売上部門F.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上部門F.Top = gudt項目Data(intCnt).mintPosY
                        lbl売上部門から.Top = gudt項目Data(intCnt).mintPosY
                        txt売上部門T.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上部門T.Top = gudt項目Data(intCnt).mintPosY

                        lbl売上部門.Left = gudt項目Data(intCnt).mintPosX
                        txt売上部門F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo売上部門F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl売上部門から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt売上部門T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo売上部門T.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl売上部門F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上部門T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上部門F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl売上部門T.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl売上部門F.Text = Nothing
                        lbl売上部門T.Text = Nothing


                        ' Hidden whenever this row is set up with flag 1, and never shown in this
                        ' method.
                        btn売上部門.Visible = False

                        lbl売上部門.Visible = True
                        txt売上部門F.Visible = True
                        cbo売上部門F.Visible = True
                        lbl売上部門F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl売上部門から.Visible = True
                            txt売上部門T.Visible = True
                            cbo売上部門T.Visible = True
                        End If

                        ' The F hint label is already visible. The T hint label needs a note flag
                        ' other than 1 or 2 together with mintToTxtFlag = 1.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then
                            Else
                                lbl売上部門F.Visible = True
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl売上部門T.Visible = True
                                End If
                            End If
                        End If
                    End If


                    '顧客抽出区分(１：単一 or ２：範囲)
                    If gudt項目Data(intCnt).mintFlag = 10 _
                        Or gudt項目Data(intCnt).mintFlag = 11 Then

                        ' Only for mintFlag 10 or 11, so it never runs together with the flag-1
                        ' block above.
                        sub画面項目セット部門_Sub()

                    End If


                ' The sales-product row's boxes are gcntTextBox slots 51 and 52, which pair to
                ' element 26.
                Case 26
                    '●売上商品

                    If gudt項目Data(intCnt).mintFlag = 1 Then

                        ' This row differs from the other range rows. The To box, its から label and
                        ' both combos are positioned but not made visible here. As a result,
                        ' mintToTxtFlag only affects lbl売上商品T.
                        lbl売上商品.Text = gudt項目Data(intCnt).mstrName
                        ' The To box receives its tab position and TabStop here even though this
                        ' Case never shows it. If it is visible, it takes the even position right
                        ' after the From box.
                        txt売上商品F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt売上商品F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt売上商品T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt売上商品T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt売上商品F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上商品T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上商品F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上商品T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl売上商品.Top = gudt項目Data(intCnt).mintPosY
                        txt売上商品F.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上商品F.Top = gudt項目Data(intCnt).mintPosY
                        lbl売上商品から.Top = gudt項目Data(intCnt).mintPosY
                        txt売上商品T.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上商品T.Top = gudt項目Data(intCnt).mintPosY

                        lbl売上商品.Left = gudt項目Data(intCnt).mintPosX
                        txt売上商品F.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo売上商品F.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl売上商品から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt売上商品T.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo売上商品T.Left = gudt項目Data(intCnt).mintPosX + 445

                        ' The T hint label is placed at +320 under the To box's spot, so when it
                        ' appears it lines up with where txt売上商品T sits.
                        lbl売上商品F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上商品T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上商品F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl売上商品T.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl売上商品F.Text = Nothing
                        lbl売上商品T.Text = Nothing

                        lbl売上商品.Visible = True
                        txt売上商品F.Visible = True
                        lbl売上商品F.Visible = True

                        ' The F hint label is already visible. lbl売上商品T shows only for a note flag
                        ' other than 1 or 2 with mintToTxtFlag = 1, even though the To box itself
                        ' is not shown here.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then
                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then
                            Else
                                lbl売上商品F.Visible = True
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl売上商品T.Visible = True
                                End If
                            End If
                        End If
                    End If

                ' The sales-amount row's boxes are gcntTextBox slots 53 and 54, which pair to
                ' element 27.
                Case 27
                    '●売上金額

                    If gudt項目Data(intCnt).mintFlag = 1 Then

                        ' Same plain two-box layout as the 商圏 row.
                        lbl売上金額.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 27 gives tab positions 53 and 54.
                        txt売上金額F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt売上金額F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt売上金額T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt売上金額T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt売上金額F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上金額T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上金額F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上金額T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl売上金額.Top = gudt項目Data(intCnt).mintPosY
                        txt売上金額F.Top = gudt項目Data(intCnt).mintPosY
                        lbl売上金額から.Top = gudt項目Data(intCnt).mintPosY
                        txt売上金額T.Top = gudt項目Data(intCnt).mintPosY

                        lbl売上金額.Left = gudt項目Data(intCnt).mintPosX
                        txt売上金額F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl売上金額から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt売上金額T.Left = gudt項目Data(intCnt).mintPosX + 320


                        lbl売上金額.Visible = True
                        txt売上金額F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl売上金額から.Visible = True
                            txt売上金額T.Visible = True
                        End If

                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then

                            Else
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then

                                End If
                            End If
                        End If
                    End If

                ' The sales-count row's boxes are gcntTextBox slots 59 and 60, which pair to
                ' element 30.
                Case 30
                    '●売上回数

                    If gudt項目Data(intCnt).mintFlag = 1 Then

                        ' Same plain two-box layout as the 商圏 row. The note flag is not read.
                        lbl売上回数.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 30 gives tab positions 59 and 60.
                        txt売上回数F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt売上回数F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt売上回数T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt売上回数T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt売上回数F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上回数T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上回数F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上回数T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl売上回数.Top = gudt項目Data(intCnt).mintPosY
                        txt売上回数F.Top = gudt項目Data(intCnt).mintPosY
                        lbl売上回数から.Top = gudt項目Data(intCnt).mintPosY
                        txt売上回数T.Top = gudt項目Data(intCnt).mintPosY

                        lbl売上回数.Left = gudt項目Data(intCnt).mintPosX
                        txt売上回数F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl売上回数から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt売上回数T.Left = gudt項目Data(intCnt).mintPosX + 320


                        lbl売上回数.Visible = True
                        txt売上回数F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl売上回数から.Visible = True
                            txt売上回数T.Visible = True
                        End If
                    End If

                ' The sales-PS row's boxes are gcntTextBox slots 69 and 70, which pair to element
                ' 35 by (69 + 1) \ 2. The two empty slots before them keep this pairing in step
                ' with the Case numbers.
                Case 35
                    '●売上PS

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same plain two-box layout as the 商圏 row.
                        lbl売上PS.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 35 gives tab positions 69 and 70.
                        txt売上PSF.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt売上PSF.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt売上PST.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt売上PST.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt売上PSF.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上PST.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上PSF.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上PST.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl売上PS.Top = gudt項目Data(intCnt).mintPosY
                        txt売上PSF.Top = gudt項目Data(intCnt).mintPosY
                        lbl売上PSから.Top = gudt項目Data(intCnt).mintPosY
                        txt売上PST.Top = gudt項目Data(intCnt).mintPosY

                        lbl売上PS.Left = gudt項目Data(intCnt).mintPosX
                        txt売上PSF.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl売上PSから.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt売上PST.Left = gudt項目Data(intCnt).mintPosX + 320

                        lbl売上PS.Visible = True
                        txt売上PSF.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl売上PSから.Visible = True
                            txt売上PST.Visible = True
                        End If
                    End If

                ' The sales-attribute row's boxes are gcntTextBox slots 71 and 72, which pair to
                ' element 36.
                Case 36
                    '●売上属性

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same plain two-box layout as the 商圏 row.
                        lbl売上属性.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 36 gives tab positions 71 and 72.
                        txt売上属性F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt売上属性F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt売上属性T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt売上属性T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt売上属性F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上属性T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上属性F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上属性T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl売上属性.Top = gudt項目Data(intCnt).mintPosY
                        txt売上属性F.Top = gudt項目Data(intCnt).mintPosY
                        lbl売上属性から.Top = gudt項目Data(intCnt).mintPosY
                        txt売上属性T.Top = gudt項目Data(intCnt).mintPosY

                        lbl売上属性.Left = gudt項目Data(intCnt).mintPosX
                        txt売上属性F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl売上属性から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt売上属性T.Left = gudt項目Data(intCnt).mintPosX + 320

                        lbl売上属性.Visible = True
                        txt売上属性F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl売上属性から.Visible = True
                            txt売上属性T.Visible = True
                        End If
                    End If

                ' The sales-zone row's boxes are gcntTextBox slots 73 and 74, which pair to
                ' element 37. This is the highest Case, so with a loop bound of 37 it is the last
                ' row laid out.
                Case 37
                    '●売上ゾーン

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Laid out like the free-category rows: combos, hint labels, and a T hint
                        ' label gated by both the note flag and mintToTxtFlag.
                        lbl売上ゾーン.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 37 gives tab positions 73 and 74.
                        txt売上ゾーンF.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt売上ゾーンF.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt売上ゾーンT.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt売上ゾーンT.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt売上ゾーンF.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上ゾーンT.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上ゾーンF.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上ゾーンT.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl売上ゾーン.Top = gudt項目Data(intCnt).mintPosY
                        txt売上ゾーンF.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上ゾーンF.Top = gudt項目Data(intCnt).mintPosY
                        lbl売上ゾーンから.Top = gudt項目Data(intCnt).mintPosY
                        txt売上ゾーンT.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上ゾーンT.Top = gudt項目Data(intCnt).mintPosY

                        lbl売上ゾーン.Left = gudt項目Data(intCnt).mintPosX
                        txt売上ゾーンF.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo売上ゾーンF.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl売上ゾーンから.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt売上ゾーンT.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo売上ゾーンT.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl売上ゾーンF.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上ゾーンT.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上ゾーンF.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl売上ゾーンT.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl売上ゾーンF.Text = Nothing
                        lbl売上ゾーンT.Text = Nothing

                        lbl売上ゾーン.Visible = True
                        txt売上ゾーンF.Visible = True
                        cbo売上ゾーンF.Visible = True
                        lbl売上ゾーンF.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl売上ゾーンから.Visible = True
                            txt売上ゾーンT.Visible = True
                            cbo売上ゾーンT.Visible = True
                        End If

                        ' The F hint label is already visible. The T hint label needs a note flag
                        ' other than 1 or 2 together with mintToTxtFlag = 1.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then

                            Else
                                lbl売上ゾーンF.Visible = True
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl売上ゾーンT.Visible = True
                                End If
                            End If
                        End If
                    End If

                ' The points row's boxes are gcntTextBox slots 55 and 56, which pair to element
                ' 28. It sits after element 37 here, but Select Case matches by value, so it still
                ' runs on the 28th pass.
                Case 28
                    '●ポイント

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same plain two-box layout as the 商圏 row.
                        lblポイント.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 28 gives tab positions 55 and 56.
                        txtポイントF.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txtポイントF.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txtポイントT.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txtポイントT.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txtポイントF.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txtポイントT.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txtポイントF.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txtポイントT.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lblポイント.Top = gudt項目Data(intCnt).mintPosY
                        txtポイントF.Top = gudt項目Data(intCnt).mintPosY
                        lblポイントから.Top = gudt項目Data(intCnt).mintPosY
                        txtポイントT.Top = gudt項目Data(intCnt).mintPosY

                        lblポイント.Left = gudt項目Data(intCnt).mintPosX
                        txtポイントF.Left = gudt項目Data(intCnt).mintPosX + 152
                        lblポイントから.Left = gudt項目Data(intCnt).mintPosX + 297
                        txtポイントT.Left = gudt項目Data(intCnt).mintPosX + 320

                        lblポイント.Visible = True
                        txtポイントF.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lblポイントから.Visible = True
                            txtポイントT.Visible = True
                        End If

                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then

                            Else
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then

                                End If
                            End If
                        End If
                    End If

                ' The customer row's boxes are gcntTextBox slots 61 and 62, which pair to element
                ' 31.
                Case 31
                    '●顧客

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Same plain two-box layout as the 商圏 row.
                        lbl顧客.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 31 gives tab positions 61 and 62.
                        txt顧客F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt顧客F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt顧客T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt顧客T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt顧客F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt顧客T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt顧客F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt顧客T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl顧客.Top = gudt項目Data(intCnt).mintPosY
                        txt顧客F.Top = gudt項目Data(intCnt).mintPosY
                        lbl顧客から.Top = gudt項目Data(intCnt).mintPosY
                        txt顧客T.Top = gudt項目Data(intCnt).mintPosY

                        lbl顧客.Left = gudt項目Data(intCnt).mintPosX
                        txt顧客F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl顧客から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt顧客T.Left = gudt項目Data(intCnt).mintPosX + 320

                        lbl顧客.Visible = True
                        txt顧客F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl顧客から.Visible = True
                            txt顧客T.Visible = True
                        End If
                    End If

                ' The sales-item-number row's boxes are gcntTextBox slots 63 and 64, which pair to
                ' element 32.
                Case 32
                    '●売上品番

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Hint labels but no combos. The F and T hint labels sit under the boxes,
                        ' with the same gating as the free-category rows.
                        lbl売上品番.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 32 gives tab positions 63 and 64.
                        txt売上品番F.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt売上品番F.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt売上品番T.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt売上品番T.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt売上品番F.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上品番T.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上品番F.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上品番T.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl売上品番.Top = gudt項目Data(intCnt).mintPosY
                        txt売上品番F.Top = gudt項目Data(intCnt).mintPosY
                        lbl売上品番から.Top = gudt項目Data(intCnt).mintPosY
                        txt売上品番T.Top = gudt項目Data(intCnt).mintPosY

                        lbl売上品番.Left = gudt項目Data(intCnt).mintPosX
                        txt売上品番F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl売上品番から.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt売上品番T.Left = gudt項目Data(intCnt).mintPosX + 320

                        ' Hint labels are placed as in the combo rows, even though this row has no
                        ' combos: 21 below the row, at +152 and +320.
                        lbl売上品番F.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上品番T.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上品番F.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl売上品番T.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl売上品番F.Text = Nothing
                        lbl売上品番T.Text = Nothing

                        lbl売上品番.Visible = True
                        txt売上品番F.Visible = True
                        lbl売上品番F.Visible = True

                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl売上品番から.Visible = True
                            txt売上品番T.Visible = True
                        End If

                        ' The F hint label is already visible. The T hint label needs a note flag
                        ' other than 1 or 2 together with mintToTxtFlag = 1.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then

                            Else
                                lbl売上品番F.Visible = True
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl売上品番T.Visible = True
                                End If
                            End If
                        End If
                    End If

                ' gcntTextBox slots 65 and 66 both hold this one box. Each slot number pairs to
                ' element 33 by (n + 1) \ 2.
                Case 33
                    '●発行店舗

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Only the caption comes from mstrName here. The name beside the box goes
                        ' in lbl発行店舗名, which is emptied below.
                        lbl発行店舗.Text = gudt項目Data(intCnt).mstrName

                        ' A single-value row that uses only the odd tab position mintIndex * 2 -
                        ' 1. For example, mintIndex 6 gives 11 and leaves 12 unused, so later rows
                        ' keep the same numbering.
                        txt発行店舗.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        ' Any non-zero mintTabStop keeps the single box in the tab cycle, as in
                        ' the range rows. It sits on the odd position alone.
                        txt発行店舗.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt発行店舗.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt発行店舗.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl発行店舗.Top = gudt項目Data(intCnt).mintPosY
                        txt発行店舗.Top = gudt項目Data(intCnt).mintPosY
                        cbo発行店舗.Top = gudt項目Data(intCnt).mintPosY

                        lbl発行店舗.Left = gudt項目Data(intCnt).mintPosX
                        txt発行店舗.Left = gudt項目Data(intCnt).mintPosX + 152
                        ' The combo sits at +277, right after the box, and the name label follows
                        ' at +297. With mintPosX 10 that gives 162, 287 and 307.
                        cbo発行店舗.Left = gudt項目Data(intCnt).mintPosX + 277

                        ' The name label takes the spot where から would be (+297) on the same line,
                        ' not under the box. It is cleared here, and nothing in this method fills
                        ' it.
                        lbl発行店舗名.Top = gudt項目Data(intCnt).mintPosY
                        lbl発行店舗名.Left = gudt項目Data(intCnt).mintPosX + 297
                        lbl発行店舗名.Text = Nothing

                        lbl発行店舗.Visible = True
                        txt発行店舗.Visible = True
                        ' The combo is shown together with the box. This row has no range flag, so
                        ' no second box or combo is involved.
                        cbo発行店舗.Visible = True
                        lbl発行店舗名.Visible = True

                    End If

                ' The maker row's boxes hold no gcntTextBox slot, because 67 and 68 are left
                ' empty. The Shown loop therefore attaches no Leave, GotFocus or MouseClick
                ' handler to them, and focusing them neither updates lblMemo1 nor runs the
                ' mintTabStop check in subTextBox_GotFocus.
                Case 34
                    '●商品メーカー

                    If gudt項目Data(intCnt).mintFlag = 1 Then
                        ' Laid out like the 売上店舗 row: combos, hint labels and a button that is
                        ' hidden.
                        lbl売上メーカー.Text = gudt項目Data(intCnt).mstrName
                        ' Example: mintIndex 34 gives tab positions 67 and 68. TabStop here is the
                        ' only place mintTabStop acts on these boxes.
                        txt売上メーカーF.TabIndex = (gudt項目Data(intCnt).mintIndex * 2) - 1
                        txt売上メーカーF.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)
                        txt売上メーカーT.TabIndex = (gudt項目Data(intCnt).mintIndex * 2)
                        txt売上メーカーT.TabStop = Not (gudt項目Data(intCnt).mintTabStop = 0)

                        txt売上メーカーF.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上メーカーT.NnsMaxByte = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上メーカーF.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte
                        txt売上メーカーT.MaxLength = gudt項目Data(intCnt).mintNnsMaxByte

                        lbl売上メーカー.Top = gudt項目Data(intCnt).mintPosY
                        txt売上メーカーF.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上メーカーF.Top = gudt項目Data(intCnt).mintPosY
                        lbl売上メーカーから.Top = gudt項目Data(intCnt).mintPosY
                        txt売上メーカーT.Top = gudt項目Data(intCnt).mintPosY
                        cbo売上メーカーT.Top = gudt項目Data(intCnt).mintPosY

                        lbl売上メーカー.Left = gudt項目Data(intCnt).mintPosX
                        txt売上メーカーF.Left = gudt項目Data(intCnt).mintPosX + 152
                        cbo売上メーカーF.Left = gudt項目Data(intCnt).mintPosX + 277
                        lbl売上メーカーから.Left = gudt項目Data(intCnt).mintPosX + 297
                        txt売上メーカーT.Left = gudt項目Data(intCnt).mintPosX + 320
                        cbo売上メーカーT.Left = gudt項目Data(intCnt).mintPosX + 445

                        lbl売上メーカーF.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上メーカーT.Top = gudt項目Data(intCnt).mintPosY + 21
                        lbl売上メーカーF.Left = gudt項目Data(intCnt).mintPosX + 152
                        lbl売上メーカーT.Left = gudt項目Data(intCnt).mintPosX + 320
                        lbl売上メーカーF.Text = Nothing
                        lbl売上メーカーT.Text = Nothing

                        ' Hidden whenever this row is set up with flag 1, and never shown in this
                        ' method.
                        btn売上メーカー.Visible = False

                        lbl売上メーカー.Visible = True
                        txt売上メーカーF.Visible = True
                        cbo売上メーカーF.Visible = True
                        lbl売上メーカーF.Visible = True
                        ' As in the other combo rows, mintToTxtFlag 1 shows から, the To box and the
                        ' To combo together, and any other value leaves them as they were.
                        If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                            lbl売上メーカーから.Visible = True
                            txt売上メーカーT.Visible = True
                            cbo売上メーカーT.Visible = True
                        End If

                        ' The F hint label is already visible. The T hint label needs a note flag
                        ' other than 1 or 2 together with mintToTxtFlag = 1.
                        If gudt項目Data(intCnt).mintNoteFlag = 2 Then

                        Else
                            If gudt項目Data(intCnt).mintNoteFlag = 1 Then

                            Else
                                lbl売上メーカーF.Visible = True
                                If gudt項目Data(intCnt).mintToTxtFlag = 1 Then
                                    lbl売上メーカーT.Visible = True
                                End If
                            End If
                        End If
                    End If


                    '顧客抽出区分(１：単一 or ２：範囲)
                    If gudt項目Data(intCnt).mintFlag = 10 _
                        Or gudt項目Data(intCnt).mintFlag = 11 Then

                        ' Only for mintFlag 10 or 11, so it never runs together with the flag-1
                        ' block above.
                        sub画面項目セットメーカー_Sub()

                    End If


            End Select
        Next

        'チェックボックス

        If gudtチェックボックス項目Data(1).mintFlag = 1 Then

            If gudtチェックボックス項目Data(1).mblnchkNm1Flag = True Then
            End If

            If gudtチェックボックス項目Data(1).mblnchkNm2Flag = True Then
            End If

            If gudtチェックボックス項目Data(1).mblnchkNm3Flag = True Then
            End If

            If gudtチェックボックス項目Data(1).mblnchkNm4Flag = True Then
            End If

            If gudtチェックボックス項目Data(1).mblnchkNm5Flag = True Then
            End If

            If gudtチェックボックス項目Data(1).mblnchkNm6Flag = True Then
            End If
        End If

        If gudtチェックボックス項目Data(2).mintFlag = 1 Then

            If gudtチェックボックス項目Data(2).mblnchkNm1Flag = True Then
            End If

            If gudtチェックボックス項目Data(2).mblnchkNm2Flag = True Then
            End If

            If gudtチェックボックス項目Data(2).mblnchkNm3Flag = True Then
            End If

            If gudtチェックボックス項目Data(2).mblnchkNm4Flag = True Then
            End If

            If gudtチェックボックス項目Data(2).mblnchkNm5Flag = True Then
            End If

            If gudtチェックボックス項目Data(2).mblnchkNm6Flag = True Then
            End If
        End If

        ' ラジオボックス
        If gudtラジオボックス項目Data(1).mintFlag = 1 Then

            ' The group box is shown and enabled only under flag 1. No other value turns it off
            ' here, so it keeps any earlier state.
            gbx対象範囲.Visible = True
            gbx対象範囲.Enabled = True

            ' The group's caption comes from mstrGbxNm.
            gbx対象範囲.Text = gudtラジオボックス項目Data(1).mstrGbxNm


            ' Each radio button is shown, captioned and placed only when its own flag is True, and
            ' none is hidden. A button whose flag is False therefore keeps its earlier text,
            ' position and visibility. Top and Left are in the coordinates of the button's parent.
            If gudtラジオボックス項目Data(1).mblnchkNm1Flag = True Then
                ' The caption and position come from settings, but the meaning is fixed by the
                ' CheckedChanged handlers. rbn全対象 sets gint処理 3 and captions both tabs, rbn顧客のみ
                ' sets 1 and rbn売上のみ sets 2. A different caption here does not change which tabs a
                ' button opens.
                rbn全対象.Visible = True
                rbn全対象.Text = gudtラジオボックス項目Data(1).mstrchkNm1
                rbn全対象.Top = gudtラジオボックス項目Data(1).mintchkNm1_Y
                rbn全対象.Left = gudtラジオボックス項目Data(1).mintchkNm1_X
            End If

            If gudtラジオボックス項目Data(1).mblnchkNm2Flag = True Then
                ' The Shown handler checks this button after the layout and sets gint処理 to 1, so
                ' the form starts in customers-only mode whether or not this button's flag is
                ' True.
                rbn顧客のみ.Visible = True
                rbn顧客のみ.Text = gudtラジオボックス項目Data(1).mstrchkNm2
                rbn顧客のみ.Top = gudtラジオボックス項目Data(1).mintchkNm2_Y
                rbn顧客のみ.Left = gudtラジオボックス項目Data(1).mintchkNm2_X
            End If

            If gudtラジオボックス項目Data(1).mblnchkNm3Flag = True Then
                ' The Shown handler sets Enabled to True on this button and on rbn全対象 after the
                ' layout, so only visibility, caption and position come from the settings.
                rbn売上のみ.Visible = True
                rbn売上のみ.Text = gudtラジオボックス項目Data(1).mstrchkNm3
                rbn売上のみ.Top = gudtラジオボックス項目Data(1).mintchkNm3_Y
                rbn売上のみ.Left = gudtラジオボックス項目Data(1).mintchkNm3_X
            End If

            If gudtラジオボックス項目Data(1).mblnchkNm4Flag = True Then
            End If


            If gudtラジオボックス項目Data(1).mblnchkNm5Flag = True Then
            End If

            If gudtラジオボックス項目Data(1).mblnchkNm6Flag = True Then
            End If
        End If

        ' SetBounds runs whatever gudtラジオボックス項目Data(1).mintFlag is, so slot 1 must always hold a
        ' usable location and size. The arguments are x, y, width and height: 10, 400, 300, 60
        ' puts the top-left corner at 10, 400 with a 300 by 60 size. A zero width or height
        ' collapses the box.
        gbx対象範囲.SetBounds(gudtラジオボックス項目Data(1).mintLocationX, gudtラジオボックス項目Data(1).mintLocationY, gudtラジオボックス項目Data(1).mintSizeWidth, gudtラジオボックス項目Data(1).mintSizeHeight)

        ' Element 2's flag 1 is also the condition subCommand_処理 tests before it turns the command
        ' value into one of element 2's six choices.
        If gudtラジオボックス項目Data(2).mintFlag = 1 Then

            If gudtラジオボックス項目Data(2).mblnchkNm1Flag = True Then
            End If

            If gudtラジオボックス項目Data(2).mblnchkNm2Flag = True Then
            End If

            If gudtラジオボックス項目Data(2).mblnchkNm3Flag = True Then
            End If

            If gudtラジオボックス項目Data(2).mblnchkNm4Flag = True Then
            End If

            If gudtラジオボックス項目Data(2).mblnchkNm5Flag = True Then
            End If

            If gudtラジオボックス項目Data(2).mblnchkNm6Flag = True Then
            End If
        End If

        ' Element 3 is read only when the array has exactly four elements, indexes 0 to 3. Any
        ' other length skips it without an exception.
        If gudtラジオボックス項目Data.Length = 4 Then
            If gudtラジオボックス項目Data(3).mintFlag = 1 Then
                If gudtラジオボックス項目Data(3).mblnchkNm1Flag = True Then
                End If

                If gudtラジオボックス項目Data(3).mblnchkNm2Flag = True Then
                End If

                If gudtラジオボックス項目Data(3).mblnchkNm3Flag = True Then
                End If

                If gudtラジオボックス項目Data(3).mblnchkNm4Flag = True Then
                End If

                If gudtラジオボックス項目Data(3).mblnchkNm5Flag = True Then
                End If

                If gudtラジオボックス項目Data(3).mblnchkNm6Flag = True Then
                End If
            End If
        End If

    End Sub

#End Region


End Class
