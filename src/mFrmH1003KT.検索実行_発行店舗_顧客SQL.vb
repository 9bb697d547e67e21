' Runs the extraction search for this form and handles its issuing-store field. A search clears
' the NEW mark on each gdtbKMF row, builds SQL according to gint処理, runs it through fncSQL_EXEC
' and, on success, passes gDBTable to Sub顧客_DataTable_Set. Function key 6 is off while this runs.
' The store code comes from txt発行店舗, either typed or picked from cbo発行店舗. Its name is looked up in
' gdtbTenpo, and a message appears when it differs from gintIni処理店舗. Fnc顧客_MakeSQL reads the same
' text box to add a store filter.
Imports System.Data.SqlTypes
Imports cntFkeyPanel
Imports cntFkeyPanel.Fkey2

Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

#Region "検索処理"

    Private Sub Sub検索実行処理()

        Dim strSQL As String

        ' Key 6 stays disabled until it is switched back on after the Select block finishes,
        ' whichever case ran.
        gFkey(6) = False
        subFkey_Function()

        Sub前回抽出_Reset()

        ' Any gint処理 value other than 1 to 3 runs no query, but the NEW marks are still cleared.
        ' Cases 1 and 3 load customer conditions first; case 2 does not. All three send their
        ' result to the same handler.
        Select Case gint処理
            Case 1  '顧客
                'SQL取得
                sub抽出条件_顧客_Set()
                strSQL = Fnc顧客_MakeSQL()
                If fncSQL_EXEC(gstrPGMID, strSQL) = True Then
                    Sub顧客_DataTable_Set(gDBTable)
                End If
            Case 2  '売上
                strSQL = Fnc売上_MakeSQL()
                If fncSQL_EXEC(gstrPGMID, strSQL) = True Then
                    Sub顧客_DataTable_Set(gDBTable)
                End If
            Case 3  '顧客＆売上
                'SQL取得
                sub抽出条件_顧客_Set()
                strSQL = Fnc顧客売上_MakeSQL()
                If fncSQL_EXEC(gstrPGMID, strSQL) = True Then
                    Sub顧客_DataTable_Set(gDBTable)
                End If
        End Select

        gFkey(6) = True
        subFkey_Function()

    End Sub

    ''' <summary>
    ''' Sets NEW to 0 on every gdtbKMF row so marks from an earlier extraction do not carry over. An
    ''' empty table leaves nothing to do.
    ''' </summary>
    Private Sub Sub前回抽出_Reset()

        Dim drData As DataRow

        For intLoop As Integer = 0 To gdtbKMF.Rows.Count - 1
            drData = gdtbKMF.Rows(intLoop)
            drData("NEW") = 0
        Next

    End Sub

#End Region

    ''' <summary>
    ''' Code 0 returns fixed text. Any other code is looked up by primary key in gdtbTenpo, but only
    ''' when item 33's mintFlag is 1. If the flag is off or no row matches, the result is Nothing.
    ''' </summary>
    Function fncHTenpo_Nm_Get(ByVal intCd As Integer) As String

        Dim aryArray(0) As Object
        Dim drow As DataRow

        fncHTenpo_Nm_Get = Nothing

        If intCd = 0 Then
            fncHTenpo_Nm_Get = "発行店条件ナシ"
            Exit Function
        End If

        If gudt項目Data(33).mintFlag = 1 Then
            aryArray(0) = intCd
            ' Rows.Find needs gdtbTenpo to have a one-column primary key matching this one-element
            ' key array.
            drow = gdtbTenpo.Rows.Find(aryArray)

            If drow Is Nothing Then Exit Function
            fncHTenpo_Nm_Get = drow("NM").ToString()
        End If

    End Function

#Region "発行店"
    Private Sub txt発行店舗_DoubleClick(sender As Object, e As EventArgs) Handles txt発行店舗.DoubleClick

        subタグ処理()

    End Sub

    Private Sub txt発行店舗_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt発行店舗.LostFocus

        Dim intTENPO As Integer

        gblnERR_On = False

        gconCONTROL = Me.ActiveControl()

        ' The check and name lookup are skipped when the cancel flag or the control's own error
        ' flag is set.
        If Not (gblnChk_Cancel = True Or txt発行店舗.NnsErrValue = True) Then

            ' An empty box is filled with item 33's initial value, and gblnERR_On is raised.
            If txt発行店舗.Text = Nothing Then
                txt発行店舗.Text = gudt項目Data(33).mlngInitFrom
                gblnERR_On = True
            End If

            intTENPO = CInt(txt発行店舗.Text)

            lbl発行店舗名.Text = fncHTenpo_Nm_Get(intTENPO)

            Sub発行店舗_Check()

        End If

        gblnFromTo = False

        ' The control's error state is kept so the next LostFocus can skip its check.
        gblnChk_Cancel = txt発行店舗.NnsErrValue

    End Sub

    Private Sub txt発行店舗_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt発行店舗.KeyDown

        ' Enter with a nonzero code sets gblnFromTo only when item 33's mintCopyFlag is 1.
        ' LostFocus clears the flag again.
        If gudt項目Data(33).mintCopyFlag <> 1 Then Exit Sub

        If e.KeyCode = Keys.Enter Then
            If txt発行店舗.Text = Nothing Then Exit Sub
            If Val(txt発行店舗.Text) <> 0 Then
                gblnFromTo = True
            End If
        End If

    End Sub

    Private Sub lbl発行店舗_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl発行店舗.MouseClick

        If gudt項目Data(33).mintToTxtFlag = 1 Then Exit Sub
        subタグ処理()

    End Sub

    Private Sub cbo発行店舗_DropDown(sender As Object, e As EventArgs) Handles cbo発行店舗.DropDown

        With cbo発行店舗
            ' While the list is open, the combo is 146 px wide, 152 px right of the item's X. For
            ' example, X of 10 gives 162; once closed, it sits at 287 and is 20 px wide.
            .SetBounds(gudt項目Data(33).mintPosX + 152, gudt項目Data(33).mintPosY, 146, 20)
            .MaxDropDownItems = 10
        End With

    End Sub

    Private Sub cbo発行店舗_DropDownClosed(sender As Object, e As EventArgs) Handles cbo発行店舗.DropDownClosed

        With cbo発行店舗
            .SetBounds(gudt項目Data(33).mintPosX + 152 + 125, gudt項目Data(33).mintPosY, 20, 20)
            cbo発行店舗.Refresh()
        End With

    End Sub

    Private Sub cbo発行店舗_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo発行店舗.SelectionChangeCommitted

        Dim drow As DataRow

        ' SelectedIndex is used as a gdtbTenpo row index, so the combo items must be in table-row
        ' order.
        drow = gdtbTenpo.Rows(cbo発行店舗.SelectedIndex)

        txt発行店舗.Text = Format$((CInt(drow("CD"))), "####0")
        lbl発行店舗名.Text = fncHTenpo_Nm_Get(drow("CD"))

        Sub発行店舗_Check()

    End Sub

    ''' <summary>
    ''' Warns only for a nonzero code when the own-store setting is not 99999 and differs. For
    ''' example, own store 12 with 15 entered shows the message.
    ''' </summary>
    Private Sub Sub発行店舗_Check()

        Dim intTENPO As Integer
        Dim strMSG1 As String
        Dim strMSG2 As String
        Dim strREPMSG As String

        strMSG1 = "他の店舗を選択しています。" & vbCrLf & vbCrLf
        strMSG2 = "自店は、" & Format(gintIni処理店舗, "0") & " です。" & vbCrLf

        intTENPO = CInt(txt発行店舗.Text)

        If intTENPO = 0 Then Exit Sub
        If gintIni処理店舗 = 99999 Then Exit Sub
        If gintIni処理店舗 = intTENPO Then Exit Sub

        strREPMSG = strMSG1 + strMSG2

        MsgBox(strREPMSG)

    End Sub
#End Region

    Public Function Fnc顧客_MakeSQL() As String

        Dim strSQL As String
        Dim blnTENPO As Boolean
        Dim intTENPO As Integer

        Fnc顧客_MakeSQL = Nothing

        strSQL = Nothing
        blnTENPO = False
        intTENPO = 0

        ' A store filter is used only when item 33's flag is 1 and the code is nonzero. The Z
        ' subquery then lists this company's customer codes for that store with DMFLG 1, and the
        ' query is joined to it.
        If gudt項目Data(33).mintFlag = 1 Then
            If CInt(txt発行店舗.Text) <> 0 Then
                blnTENPO = True
                intTENPO = CInt(txt発行店舗.Text)
            End If
        End If

        strSQL = ""

        strSQL &= "SELECT "
        strSQL &= "    NVL(A.CD , 0 )  AS CD "
        strSQL &= "  FROM KMF A "
        strSQL &= " , ( SELECT W.CD AS WCD, MAX(NVL(W.CCD, 0)) AS WCCD FROM KMF W "
        strSQL &= " WHERE W.KAISYA= " & gintIni会社
        strSQL &= "   AND W.DELDATE =  0 "
        strSQL &= "   GROUP BY W.CD ) V "

        If blnTENPO = True Then
            strSQL &= " , ( SELECT Y.CD AS ZCD FROM KMF_TENPO Y WHERE Y.KAISYA= " & gintIni会社
            strSQL &= "     AND Y.TENPO = " & intTENPO
            strSQL &= "     AND Y.DMFLG = 1 ) Z " & vbCrLf
        End If

        strSQL &= " WHERE A.KAISYA= " & gintIni会社
        strSQL &= "   AND A.DELDATE =  0 "
        strSQL &= vbCrLf
        strSQL &= Fnc顧客_Where()

        If blnTENPO = True Then
            strSQL &= " AND A.CD = Z.ZCD "
        End If

        ' V holds the largest CCD per CD among undeleted rows of this company; A rows are kept
        ' only where both CD and CCD equal V's, that is each customer's latest row.
        strSQL &= " AND V.WCD = A.CD AND V.WCCD = A.CCD "
        ' Sorts by the first column, CD.
        strSQL &= "ORDER BY 1 "

        Fnc顧客_MakeSQL = strSQL

    End Function

End Class
