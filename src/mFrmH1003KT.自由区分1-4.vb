' Handles the From/To range inputs for an occupation code (settings entry 11) and four free
' classification codes (entries 17 to 20), each pair having text boxes, name labels and combo
' boxes. A combo selection writes the chosen row's CD into its text box, and for the free codes
' also fills the name label through the matching fncFreeN_Nm_Get lookup. On LostFocus a blank box
' takes its configured initial value, the name is looked up, and the To box also checks that From
' is not greater than To, showing a message through CntFP if it is. The global gblnFromTo carries
' a copy request from the From box's Enter key to its LostFocus, which then copies the From code
' into the To side. gblnChk_Cancel and gblnERR_On are shared with the rest of the form, so each
' LostFocus rewrites them before or after its work.
Option Strict Off
Option Explicit On

Partial Public Class mFrmH1003KT
	Inherits System.Windows.Forms.Form
	
	
	'********************************
	'*・Guidコントロール

	Private Sub cbo職業F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo職業F.DropDown

        ' While the list is open the combo is widened to 146 pixels at PosX+152; with PosX 100 it
        ' spans 252 to 398, and when closed it shrinks to a 20-pixel button at 377, ending at the
        ' same right edge.
        With cbo職業F
            '**位置を変更
            .SetBounds(gudt項目Data(11).mintPosX + 152, gudt項目Data(11).mintPosY, 146, 20)
            ' Caps the visible list at ten rows; longer lists scroll.
            .MaxDropDownItems = 10
        End With

    End Sub

	Private Sub cbo職業F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo職業F.DropDownClosed

        With cbo職業F
            '```位置を元に戻す
            .SetBounds(gudt項目Data(11).mintPosX + 277, gudt項目Data(11).mintPosY, 20, 20)
            .Refresh()
            ' Focus goes to the To box, not back to the From box, so closing the From list moves
            ' entry forward.
            txt職業T.Focus()
        End With

    End Sub

    Private Sub cbo職業T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo職業T.DropDown

        ' The To combo uses PosX+320 open and PosX+445 closed, so with PosX 100 the open list ends
        ' at 466 and the closed button ends at 465.
        With cbo職業T
            '位置を変更
            .SetBounds(gudt項目Data(11).mintPosX + 320, gudt項目Data(11).mintPosY, 146, 20)
            .MaxDropDownItems = 10
        End With

    End Sub

	Private Sub cbo職業T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo職業T.DropDownClosed

        With cbo職業T
            '```位置を元に戻す
            .SetBounds(gudt項目Data(11).mintPosX + 445, gudt項目Data(11).mintPosY, 20, 20)
            .Refresh()
            txt職業T.Focus()
            ' Focusing the To box first and then calling SelectNextControl forward, tab stops
            ' only, nested and wrapping, moves focus past the To box. This makes the To box lose
            ' focus, so its LostFocus checks run after a pick from the list.
            SelectNextControl(ActiveControl, True, True, True, True)
        End With

    End Sub

	Private Sub cbo職業F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo職業F.SelectionChangeCommitted

		' Indexes the table by the combo's SelectedIndex, so the combo items must be in the same
		' order as the rows of gdtbSykgy.
		Dim dr As DataRow = gdtbSykgy.Rows(cbo職業F.SelectedIndex)

        ' The format "####0" prints the code with no leading zeros, so CD 7 gives "7" and CD 0
        ' gives "0".
        txt職業F.Text = Format(CInt(dr("CD")), "####0")
        ' With copy flag 1 on entry 11, a From pick is mirrored into the To box; unlike the free
        ' codes, no name label is filled here.
        If gudt項目Data(11).mintCopyFlag = 1 Then
            txt職業T.Text = txt職業F.Text
        End If

    End Sub

	Private Sub cbo職業T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo職業T.SelectionChangeCommitted

		Dim dr As DataRow = gdtbSykgy.Rows(cbo職業T.SelectedIndex)

        ' Only the To box changes; the From value is not compared here.
        txt職業T.Text = Format(CInt(dr("CD")), "####0")

    End Sub

	''' <summary>
	''' Returns the NM column of the row in gdtbFree1 whose primary key equals intCd, or Nothing
	''' when entry 17 is not enabled or no row matches.
	''' </summary>
	Public Function fncFree1_Nm_Get(ByVal intCd As Integer) As String

		Dim objMatch(0) As Object

		Dim drFind As DataRow
		fncFree1_Nm_Get = Nothing

		'```拡張コード区分１を使用するとき
		If gudt項目Data(17).mintFlag = 1 Then

			objMatch(0) = intCd
			' Rows.Find searches by primary key, so gdtbFree1 must have a one-column primary key
			' holding the code.
			drFind = gdtbFree1.Rows.Find(objMatch)
			'条件に一致するデータが存在する場合
			If drFind Is Nothing = False Then
				fncFree1_Nm_Get = drFind("NM").ToString

            End If
        End If

    End Function


    Private Sub txt自由区分1F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分1F.DoubleClick

        Call subタグ処理()

    End Sub

	Private Sub txt自由区分1F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分1F.LostFocus

        ' The error flag is cleared on every call and set again only when a blank is replaced
        ' below.
        gblnERR_On = False
        ' Records the control the form reports as active at the moment this box loses focus, for
        ' use elsewhere.
        gconCONTROL = ActiveControl()


        ' When a cancel is already pending or the box reports an error value, the lookup and copy
        ' are skipped, but the flags below are still reset.
        If gblnChk_Cancel = True Or txt自由区分1F.NnsErrValue = True Then
            '終了コマンドがクリックされた場合は処理を中断
        Else

            With txt自由区分1F

                'DBNull対策
                If .Text = Nothing Then
                    ' A blank box takes the From initial value from entry 17, and gblnERR_On is
                    ' raised so other code can tell the value was filled in rather than typed.
                    .Text = gudt項目Data(17).mlngInitFrom
                    gblnERR_On = True
                End If

                ' The text must convert with CInt here; the blank case has just been replaced, so
                ' an empty box does not reach this conversion.
                Dim intFreeCD As Integer = CInt(.Text)

                lbl自由区分1F.Text = fncFree1_Nm_Get(intFreeCD)

                '```２項目間でコピーフラグが１の場合は‘２項目間でコピーする為の処理
                If gblnFromTo = True Then
                    ' Copies the code and the already looked-up name to the To side only when the
                    ' Enter key set gblnFromTo, so leaving the box by mouse or Tab does not copy.
                    txt自由区分1T.Text = .Text
                    lbl自由区分1T.Text = lbl自由区分1F.Text
                End If

            End With
        End If

        ' Cleared on every exit, so one Enter press copies at most once, on the next LostFocus of
        ' this box.
        gblnFromTo = False
        ' Passes this box's error state on, so the next LostFocus handler skips its work while the
        ' error stands.
        gblnChk_Cancel = txt自由区分1F.NnsErrValue

    End Sub

    Private Sub txt自由区分1T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分1T.DoubleClick

        Call subタグ処理()

    End Sub

	Private Sub txt自由区分1T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分1T.LostFocus

		' The To handler differs from the From handler in that it never copies and it enforces
		' From <= To.
		Dim intFreeCD As Integer

        gblnERR_On = False
        gconCONTROL = ActiveControl()


        ' Same skip rule as the From box, using the To box's own error value.
        If gblnChk_Cancel = True Or txt自由区分1T.NnsErrValue = True Then
			'終了コマンドがクリックされた場合は処理を中断
		Else

			With txt自由区分1T
				
				'DBNull対策
				If .Text = Nothing Then
					' A blank To box takes the To initial value from entry 17, and focus is
					' requested back to this box.
					.Text = gudt項目Data(17).mlngInitTo
	                ' The range check still runs with this filled-in value.
	                txt自由区分1T.Focus()
	                gblnERR_On = True
	            End If
				
	            '拡張コード区分１　To >= Form 自由区分From1
	            If CInt(txt自由区分1F.Text) > CInt(txt自由区分1T.Text) Then
					
					' Reached when From is greater than To, for example From "30" and To "20".
					' Message 16,16 is loaded into CntFP only if FncGET_MSG returns True, but the
					' panel is redrawn either way and focus returns to the To box.
					With gobjCommDB
						If .FncGET_MSG(16, 16) Then
							CntFP.mcntFPstrMsg = .mstrMsg_1
						End If
						CntFP.cntsubFP_Disp(5)
						
						txt自由区分1T.Focus()
		                gblnERR_On = True
					End With
	            Else

	                ' From <= To: the name is looked up only in this case, so an out-of-range To
	                ' keeps its old label.
	                intFreeCD = CInt(txt自由区分1T.Text)

	                lbl自由区分1T.Text = fncFree1_Nm_Get(intFreeCD)

	                ' An empty message redrawn through cntsubFP_Disp(5) clears any range error
	                ' shown earlier.
	                CntFP.mcntFPstrMsg = ""
	                CntFP.cntsubFP_Disp(5)
	                gblnERR_On = False

	            End If
			End With
		End If

        ' Unlike the From handler, gblnFromTo is not reset here.
        gblnChk_Cancel = txt自由区分1T.NnsErrValue

    End Sub

	Private Sub txt自由区分1F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt自由区分1F.KeyDown

		' The copy request is set only when entry 17's copy flag is 1 and the key is Enter.
		If gudt項目Data(17).mintCopyFlag = 1 Then

            If e.KeyCode = Windows.Forms.Keys.Enter Then

				' An empty box leaves gblnFromTo untouched.
				If txt自由区分1F.Text = Nothing Then
					Exit Sub
				Else
					'**２項目間でコピーのフラグを設定する
                    If Val(txt自由区分1F.Text) <> 0 Then
                        ' Val reads the leading number, so "12" sets the flag while "0" or text
                        ' with no leading digits gives 0 and does not.
                        gblnFromTo = True
                    End If

                End If
			End If
        End If

    End Sub

	Private Sub lbl自由区分1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl自由区分1.MouseClick

        ' A label click starts the same processing as double-clicking the text boxes, unless entry
        ' 17's ToTxt flag is 1.
        If gudt項目Data(17).mintToTxtFlag <> 1 Then

            Call subタグ処理()

        End If

    End Sub

	Private Sub cbo自由区分1F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分1F.DropDown

        ' Same geometry as the occupation combos, with positions taken from entry 17.
        With cbo自由区分1F
            '**位置を変更
            .SetBounds(gudt項目Data(17).mintPosX + 152, gudt項目Data(17).mintPosY, 146, 20)
            .MaxDropDownItems = 10
        End With

    End Sub

	Private Sub cbo自由区分1F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分1F.DropDownClosed

        With cbo自由区分1F
            '```位置を元に戻す
            .SetBounds(gudt項目Data(17).mintPosX + 277, gudt項目Data(17).mintPosY, 20, 20)
            .Refresh()
            ' Closing the From list hands focus to the To box of the same pair.
            txt自由区分1T.Focus()
        End With

    End Sub

	Private Sub cbo自由区分1T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分1T.DropDown

        With cbo自由区分1T
            '位置を変更
            .SetBounds(gudt項目Data(17).mintPosX + 320, gudt項目Data(17).mintPosY, 146, 20)
            .MaxDropDownItems = 10
        End With

    End Sub

	Private Sub cbo自由区分1T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分1T.DropDownClosed

        With cbo自由区分1T
            '```位置を元に戻す
            .SetBounds(gudt項目Data(17).mintPosX + 445, gudt項目Data(17).mintPosY, 20, 20)
            .Refresh()
            txt自由区分1T.Focus()

            ' Moves focus past the To box so its LostFocus validation runs, as in the occupation
            ' To combo.
            SelectNextControl(ActiveControl, True, True, True, True)

        End With

    End Sub

	Private Sub cbo自由区分1F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分1F.SelectionChangeCommitted

		' The combo items must match the row order of gdtbFree1, and SelectedIndex must be a valid
		' row.
		Dim dr As DataRow = gdtbFree1.Rows(cbo自由区分1F.SelectedIndex)

        txt自由区分1F.Text = Format(CInt(dr("CD")), "####0")
        ' Passes the raw CD value to the lookup, which converts it to Integer; the name shows only
        ' if entry 17 is enabled and the code is found.
        lbl自由区分1F.Text = fncFree1_Nm_Get(dr("CD"))
        If gudt項目Data(17).mintCopyFlag = 1 Then
            txt自由区分1T.Text = txt自由区分1F.Text
            lbl自由区分1T.Text = lbl自由区分1F.Text
        End If

    End Sub

	Private Sub cbo自由区分1T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分1T.SelectionChangeCommitted

		Dim dr As DataRow = gdtbFree1.Rows(cbo自由区分1T.SelectedIndex)

        ' The To pick fills the code and name but does not check it against From; that check
        ' happens on LostFocus.
        txt自由区分1T.Text = Format(CInt(dr("CD")), "####0")
        lbl自由区分1T.Text = fncFree1_Nm_Get(dr("CD"))


    End Sub

	''' <summary>
	''' Same lookup as fncFree1_Nm_Get, but against gdtbFree2 and gated by entry 18.
	''' </summary>
	Public Function fncFree2_Nm_Get(ByVal intCd As Integer) As String

		Dim objMatch(0) As Object

		Dim drFind As DataRow
		fncFree2_Nm_Get = Nothing


		'```拡張コード区分２を使用するとき
		If gudt項目Data(18).mintFlag = 1 Then

			objMatch(0) = intCd
			' gdtbFree2 needs a primary key on the code column for Find to work.
			drFind = gdtbFree2.Rows.Find(objMatch)
			'条件に一致するデータが存在する場合
			If drFind Is Nothing = False Then
				fncFree2_Nm_Get = drFind("NM").ToString

            End If
        End If

    End Function

    Private Sub txt自由区分2F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分2F.DoubleClick

        Call subタグ処理()

    End Sub

	Private Sub txt自由区分2F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分2F.LostFocus

        gblnERR_On = False
        gconCONTROL = ActiveControl()


        If gblnChk_Cancel = True Or txt自由区分2F.NnsErrValue = True Then
            '終了コマンドがクリックされた場合は処理を中断
        Else

            With txt自由区分2F

                'DBNull対策
                If .Text = Nothing Then
                    .Text = gudt項目Data(18).mlngInitFrom
                    gblnERR_On = True
                End If

                ' Free code 2 follows the block 1 From logic with entry 18 and gdtbFree2.
                Dim intFreeCD As Integer = CInt(.Text)

                lbl自由区分2F.Text = fncFree2_Nm_Get(intFreeCD)

                '```２項目間でコピーフラグが１の場合は‘２項目間でコピーする為の処理
                If gblnFromTo = True Then
                    ' The copy only happens when Enter in the From box set gblnFromTo.
                    txt自由区分2T.Text = .Text
                    lbl自由区分2T.Text = lbl自由区分2F.Text
                End If

            End With
        End If

        ' Reset on every exit, as in block 1, so a stale request cannot copy on a later focus
        ' change.
        gblnFromTo = False
        gblnChk_Cancel = txt自由区分2F.NnsErrValue

    End Sub

    Private Sub txt自由区分2T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分2T.DoubleClick

        Call subタグ処理()

    End Sub

	Private Sub txt自由区分2T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分2T.LostFocus

		Dim intFreeCD As Integer

        gblnERR_On = False
        gconCONTROL = ActiveControl()


        If gblnChk_Cancel = True Or txt自由区分2T.NnsErrValue = True Then
			'終了コマンドがクリックされた場合は処理を中断
		Else

			With txt自由区分2T
				
				'DBNull対策
				If .Text = Nothing Then
					' The blank default here is entry 18's To initial value.
					.Text = gudt項目Data(18).mlngInitTo
	                txt自由区分2T.Focus()
	                gblnERR_On = True
	            End If
				
	            '拡張コード区分２　To >= Form 自由区分From2
	            If CInt(txt自由区分2F.Text) > CInt(txt自由区分2T.Text) Then
					
					' From greater than To: the message is shown and focus stays on the To box.
					With gobjCommDB
						If .FncGET_MSG(16, 16) Then
							CntFP.mcntFPstrMsg = .mstrMsg_1
						End If
						CntFP.cntsubFP_Disp(5)
						
						txt自由区分2T.Focus()
		                gblnERR_On = True
					End With
	            Else

	                intFreeCD = CInt(txt自由区分2T.Text)

	                lbl自由区分2T.Text = fncFree2_Nm_Get(intFreeCD)

	                ' Clears the message panel once the range is valid.
	                CntFP.mcntFPstrMsg = ""
	                CntFP.cntsubFP_Disp(5)
	                gblnERR_On = False

	            End If
			End With
		End If

        gblnChk_Cancel = txt自由区分2T.NnsErrValue

    End Sub

	Private Sub txt自由区分2F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt自由区分2F.KeyDown

		' Entry 18's copy flag controls this pair's Enter-driven copy.
		If gudt項目Data(18).mintCopyFlag = 1 Then

            If e.KeyCode = Windows.Forms.Keys.Enter Then

				If txt自由区分2F.Text = Nothing Then
					Exit Sub
				Else
					'**２項目間でコピーのフラグを設定する
                    If Val(txt自由区分2F.Text) <> 0 Then
                        gblnFromTo = True
                    End If

                End If
			End If
        End If

    End Sub

	Private Sub lbl自由区分2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl自由区分2.MouseClick

        ' Entry 18's ToTxt flag of 1 turns off the label click.
        If gudt項目Data(18).mintToTxtFlag <> 1 Then

            Call subタグ処理()

        End If

    End Sub

	Private Sub cbo自由区分2F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分2F.DropDown

        ' Open and closed bounds use entry 18's position.
        With cbo自由区分2F
            '**位置を変更
            .SetBounds(gudt項目Data(18).mintPosX + 152, gudt項目Data(18).mintPosY, 146, 20)
            .MaxDropDownItems = 10
        End With

    End Sub

	Private Sub cbo自由区分2F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分2F.DropDownClosed

        With cbo自由区分2F
            '```位置を元に戻す
            .SetBounds(gudt項目Data(18).mintPosX + 277, gudt項目Data(18).mintPosY, 20, 20)
            .Refresh()
            ' Focus moves on to the To box of pair 2.
            txt自由区分2T.Focus()
        End With

    End Sub

	Private Sub cbo自由区分2T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分2T.DropDown

        With cbo自由区分2T
            '位置を変更
            .SetBounds(gudt項目Data(18).mintPosX + 320, gudt項目Data(18).mintPosY, 146, 20)
            .MaxDropDownItems = 10
        End With

    End Sub

	Private Sub cbo自由区分2T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分2T.DropDownClosed

        With cbo自由区分2T
            '```位置を元に戻す
            .SetBounds(gudt項目Data(18).mintPosX + 445, gudt項目Data(18).mintPosY, 20, 20)
            .Refresh()
            txt自由区分2T.Focus()

            ' Tabbing forward from the To box triggers its LostFocus range check.
            SelectNextControl(ActiveControl, True, True, True, True)

        End With

    End Sub

	Private Sub cbo自由区分2F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分2F.SelectionChangeCommitted

		' Relies on the combo list and gdtbFree2 having the same row order.
		Dim dr As DataRow = gdtbFree2.Rows(cbo自由区分2F.SelectedIndex)

        txt自由区分2F.Text = Format(CInt(dr("CD")), "####0")
        ' The name comes from fncFree2_Nm_Get, so it is Nothing when entry 18 is disabled.
        lbl自由区分2F.Text = fncFree2_Nm_Get(dr("CD"))
        If gudt項目Data(18).mintCopyFlag = 1 Then
            txt自由区分2T.Text = txt自由区分2F.Text
            lbl自由区分2T.Text = lbl自由区分2F.Text
        End If


    End Sub

	Private Sub cbo自由区分2T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分2T.SelectionChangeCommitted

		Dim dr As DataRow = gdtbFree2.Rows(cbo自由区分2T.SelectedIndex)

        txt自由区分2T.Text = Format(CInt(dr("CD")), "####0")
        lbl自由区分2T.Text = fncFree2_Nm_Get(dr("CD"))

    End Sub

	''' <summary>
	''' Same lookup for block 3, against gdtbFree3 and gated by entry 19.
	''' </summary>
	Public Function fncFree3_Nm_Get(ByVal intCd As Integer) As String

		Dim objMatch(0) As Object

		Dim drFind As DataRow
		fncFree3_Nm_Get = Nothing


		'```拡張コード区分３を使用するとき
		If gudt項目Data(19).mintFlag = 1 Then

			objMatch(0) = intCd
			' gdtbFree3 must be keyed on the code for Find.
			drFind = gdtbFree3.Rows.Find(objMatch)
			'条件に一致するデータが存在する場合
			If drFind Is Nothing = False Then
				fncFree3_Nm_Get = drFind("NM").ToString

            End If
        End If

    End Function

    Private Sub txt自由区分3F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分3F.DoubleClick

        Call subタグ処理()

    End Sub

	Private Sub txt自由区分3F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分3F.LostFocus

        gblnERR_On = False
        gconCONTROL = ActiveControl()


        If gblnChk_Cancel = True Or txt自由区分3F.NnsErrValue = True Then
            '終了コマンドがクリックされた場合は処理を中断
        Else

            With txt自由区分3F

                'DBNull対策
                If .Text = Nothing Then
                    .Text = gudt項目Data(19).mlngInitFrom
                    gblnERR_On = True
                End If

                ' The code must convert with CInt once a blank has been replaced with entry 19's
                ' From initial value.
                Dim intFreeCD As Integer = CInt(.Text)

                lbl自由区分3F.Text = fncFree3_Nm_Get(intFreeCD)

                '```２項目間でコピーフラグが１の場合は‘２項目間でコピーする為の処理
                If gblnFromTo = True Then
                    txt自由区分3T.Text = .Text
                    lbl自由区分3T.Text = lbl自由区分3F.Text
                End If

            End With
        End If

        ' The request flag is cleared whether or not the copy ran.
        gblnFromTo = False
        gblnChk_Cancel = txt自由区分3F.NnsErrValue

    End Sub

	Private Sub txt自由区分3T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分3T.DoubleClick

        Call subタグ処理()

    End Sub

	Private Sub txt自由区分3T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分3T.LostFocus

		Dim intFreeCD As Integer

        gblnERR_On = False
        gconCONTROL = ActiveControl()


        If gblnChk_Cancel = True Or txt自由区分3T.NnsErrValue = True Then
			'終了コマンドがクリックされた場合は処理を中断
		Else

			With txt自由区分3T
				
				'DBNull対策
				If .Text = Nothing Then
					' A blank To box gets entry 19's To initial value and keeps focus.
					.Text = gudt項目Data(19).mlngInitTo
	                txt自由区分3T.Focus()
	                gblnERR_On = True
	            End If
				
	            '拡張コード区分３　To >= Form 自由区分From3
	            If CInt(txt自由区分3F.Text) > CInt(txt自由区分3T.Text) Then
					
					' Shows the range message for block 3; the redraw and refocus happen even if
					' FncGET_MSG returns False.
					With gobjCommDB
						If .FncGET_MSG(16, 16) Then
							CntFP.mcntFPstrMsg = .mstrMsg_1
						End If
						CntFP.cntsubFP_Disp(5)
						
						txt自由区分3T.Focus()
		                gblnERR_On = True
					End With
	            Else

	                intFreeCD = CInt(txt自由区分3T.Text)

	                lbl自由区分3T.Text = fncFree3_Nm_Get(intFreeCD)

	                CntFP.mcntFPstrMsg = ""
	                CntFP.cntsubFP_Disp(5)
	                ' A valid range clears the error flag that a blank replacement may have set
	                ' above.
	                gblnERR_On = False

	            End If
			End With
		End If

        gblnChk_Cancel = txt自由区分3T.NnsErrValue

    End Sub

	Private Sub txt自由区分3F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt自由区分3F.KeyDown

		' Entry 19's copy flag must be 1 for Enter to request a copy.
		If gudt項目Data(19).mintCopyFlag = 1 Then

            If e.KeyCode = Windows.Forms.Keys.Enter Then

				If txt自由区分3F.Text = Nothing Then
					Exit Sub
				Else
					'**２項目間でコピーのフラグを設定する
                    If Val(txt自由区分3F.Text) <> 0 Then
                        gblnFromTo = True
                    End If

                End If
			End If
        End If

    End Sub

	Private Sub lbl自由区分3_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl自由区分3.MouseClick

        ' The ToTxt flag on entry 19 controls whether the label click does anything.
        If gudt項目Data(19).mintToTxtFlag <> 1 Then

            Call subタグ処理()

        End If

    End Sub

	Private Sub cbo自由区分3F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分3F.DropDown

        With cbo自由区分3F
            '**位置を変更
            .SetBounds(gudt項目Data(19).mintPosX + 152, gudt項目Data(19).mintPosY, 146, 20)
            .MaxDropDownItems = 10
        End With

    End Sub

	Private Sub cbo自由区分3F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分3F.DropDownClosed

        With cbo自由区分3F
            '```位置を元に戻す
            .SetBounds(gudt項目Data(19).mintPosX + 277, gudt項目Data(19).mintPosY, 20, 20)
            .Refresh()
            ' Moves focus to the To box of pair 3.
            txt自由区分3T.Focus()
        End With

    End Sub

	Private Sub cbo自由区分3T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分3T.DropDown

        With cbo自由区分3T
            '位置を変更
            .SetBounds(gudt項目Data(19).mintPosX + 320, gudt項目Data(19).mintPosY, 146, 20)
            .MaxDropDownItems = 10
        End With

    End Sub

	Private Sub cbo自由区分3T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分3T.DropDownClosed

        With cbo自由区分3T
            '```位置を元に戻す
            .SetBounds(gudt項目Data(19).mintPosX + 445, gudt項目Data(19).mintPosY, 20, 20)
            .Refresh()
            txt自由区分3T.Focus()

            ' Advancing past the To box makes its LostFocus validate the picked code.
            SelectNextControl(ActiveControl, True, True, True, True)

        End With

    End Sub

	Private Sub cbo自由区分3F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分3F.SelectionChangeCommitted

		' The combo list and gdtbFree3 must keep the same row order.
		Dim dr As DataRow = gdtbFree3.Rows(cbo自由区分3F.SelectedIndex)

        txt自由区分3F.Text = Format(CInt(dr("CD")), "####0")
        lbl自由区分3F.Text = fncFree3_Nm_Get(dr("CD"))
        If gudt項目Data(19).mintCopyFlag = 1 Then
            txt自由区分3T.Text = txt自由区分3F.Text
            lbl自由区分3T.Text = lbl自由区分3F.Text
        End If


    End Sub

	Private Sub cbo自由区分3T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo自由区分3T.SelectionChangeCommitted

		Dim dr As DataRow = gdtbFree3.Rows(cbo自由区分3T.SelectedIndex)

        txt自由区分3T.Text = Format(CInt(dr("CD")), "####0")
        lbl自由区分3T.Text = fncFree3_Nm_Get(dr("CD"))

    End Sub

	''' <summary>
	''' Block 4 lookup against gdtbFree4, active only when entry 20's flag is 1.
	''' </summary>
	Public Function fncFree4_Nm_Get(ByVal intCd As Integer) As String

		Dim objMatch(0) As Object

		Dim drFind As DataRow
		fncFree4_Nm_Get = Nothing


		'```拡張コード区分４を使用するとき
		If gudt項目Data(20).mintFlag = 1 Then

			objMatch(0) = intCd
			' gdtbFree4 needs a primary key on the code column.
			drFind = gdtbFree4.Rows.Find(objMatch)
			'条件に一致するデータが存在する場合
			If drFind Is Nothing = False Then
				fncFree4_Nm_Get = drFind("NM").ToString

            End If
        End If

    End Function

    Private Sub txt自由区分4F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分4F.DoubleClick

        Call subタグ処理()

    End Sub

	Private Sub txt自由区分4F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分4F.LostFocus

        gblnERR_On = False
        gconCONTROL = ActiveControl()


        ' The cancel and error check is the same as in the other From handlers.
        If gblnChk_Cancel = True Or txt自由区分4F.NnsErrValue = True Then
            '終了コマンドがクリックされた場合は処理を中断
        Else

            With txt自由区分4F

                'DBNull対策
                If .Text = Nothing Then
                    .Text = gudt項目Data(20).mlngInitFrom
                    gblnERR_On = True
                End If

                ' Entry 20's From initial value fills a blank before this conversion.
                Dim intFreeCD As Integer = CInt(.Text)

                lbl自由区分4F.Text = fncFree4_Nm_Get(intFreeCD)

                '```２項目間でコピーフラグが１の場合は‘２項目間でコピーする為の処理
                If gblnFromTo = True Then
                    txt自由区分4T.Text = .Text
                    lbl自由区分4T.Text = lbl自由区分4F.Text
                End If

            End With
        End If

        ' gblnFromTo is shared by all four pairs, so clearing it here also drops any request left
        ' by another pair.
        gblnFromTo = False
        gblnChk_Cancel = txt自由区分4F.NnsErrValue

    End Sub

	Private Sub txt自由区分4T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分4T.DoubleClick

        Call subタグ処理()

    End Sub

	Private Sub txt自由区分4T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt自由区分4T.LostFocus

		Dim intFreeCD As Integer

        gblnERR_On = False
        gconCONTROL = ActiveControl()


        If gblnChk_Cancel = True Or txt自由区分4T.NnsErrValue = True Then
			'終了コマンドがクリックされた場合は処理を中断
		Else

			With txt自由区分4T
				
				'DBNull対策
				If .Text = Nothing Then
					' A blank To box takes entry 20's To initial value.
					.Text = gudt項目Data(20).mlngInitTo
	                txt自由区分4T.Focus()
	                gblnERR_On = True
	            End If
				
	            '拡張コード区分４　To >= Form 自由区分From4
	            If CInt(txt自由区分4F.Text) > CInt(txt自由区分4T.Text) Then
					
					' Out of range, for example From 5 and To 3: the message is shown and focus
					' goes back to the To box.
					With gobjCommDB
						If .FncGET_MSG(16, 16) Then
							CntFP.mcntFPstrMsg = .mstrMsg_1
						End If
						CntFP.cntsubFP_Disp(5)
						
						txt自由区分4T.Focus()
		                gblnERR_On = True
					End With
	            Else

	                intFreeCD = CInt(txt自由区分4T.Text)

	                lbl自由区分4T.Text = fncFree4_Nm_Get(intFreeCD)

	                ' In range: the name is shown and the message panel is cleared.
	                CntFP.mcntFPstrMsg = ""
	                CntFP.cntsubFP_Disp(5)
	                gblnERR_On = False

	            End If
			End With
		End If

        ' Passes the To box's error state to the next LostFocus handler through gblnChk_Cancel.
        gblnChk_Cancel = txt自由区分4T.NnsErrValue

    End Sub

End Class
