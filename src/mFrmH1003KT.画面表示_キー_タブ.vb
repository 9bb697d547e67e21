' Sets up and runs a customer-extraction screen whose From/To range text boxes, function-key panel
' and tab pages are driven by shared global arrays. When the form is shown it registers the boxes
' in gcntTextBox, wires focus and click handlers, fills the header and key panel, loads the
' screen-definition XML and picks a target mode (gint処理) that decides which tab pages may be used.
' Extracted customer codes gather in the shared gdtbKMF table, keyed by CD, where NEW = 1 marks
' rows added by a merge so they can be removed again. F12 is enabled only while that table has
' rows, and its codes can be copied into gFrm顧客抽出一覧 as a plain array.
Option Explicit On
Imports Frm顧客抽出一覧.mFrm顧客抽出一覧
Imports clsTENPO.clsTENPO
Imports clsTANTO.clsTANTO
Imports clsZIPMF.clsZIPMF
Imports clsSNAME.clsSNAME
Imports clsBUMON.clsBUMON
Imports clsSYOHN.clsSyohin
Imports clsKMF.clsKMF
Imports clsHINBAN.clsHINBAN
Imports clsMAKER.clsMAKER
Imports clsTENPO.clsBAISYUKB
Imports cls共通処理.cls共通処理
Imports clsCommDB.clsCommDB
Imports Oracle.DataAccess.Client
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO


Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    'システム定数
    Private mstr画面定義_File As String = "\INI\H1003KT_顧客抽出.xml"

    '画面項目Data型
    Private Shift_JIS As Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
    ''' <summary>
    ''' Built once per form and used by subXml_画面定義_Read, which reads the definition file through a
    ''' Shift_JIS reader.
    ''' </summary>
    Private serializer As XmlSerializer = New XmlSerializer(GetType(XmlData))

    Private mdecRec_Cnt As Decimal = 0

    'Int16=32767まで、Int32=2147483647まで、Int64=9223372036854775807まで
    Private mdecRec_Cnt_M As Decimal = 0
    Private mdecRec_Cnt_T As Decimal = 0   '総計用

    Private Sub mFrmH1003KT_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Odd slots hold From boxes and even slots hold To boxes. The handlers turn a box's Tag
        ' into a gudt項目Data index with (Tag + 1) \ 2, so Tags 3 and 4 both map to item 2.
        gcntTextBox(1) = txt郵便番号F
        gcntTextBox(2) = txt郵便番号T
        gcntTextBox(3) = txt加入店舗F
        gcntTextBox(4) = txt加入店舗T
        gcntTextBox(5) = txt担当者F
        gcntTextBox(6) = txt担当者T
        gcntTextBox(7) = txt地区F
        gcntTextBox(8) = txt地区T
        gcntTextBox(9) = txtランクF
        gcntTextBox(10) = txtランクT
        gcntTextBox(11) = txt商圏F
        gcntTextBox(12) = txt商圏T
        gcntTextBox(13) = txt抽出リストF
        gcntTextBox(14) = txt抽出リストT
        gcntTextBox(15) = txt誕生月F
        gcntTextBox(16) = txt誕生月T
        gcntTextBox(17) = txt性別F
        gcntTextBox(18) = txt性別T
        gcntTextBox(19) = txt結婚F
        gcntTextBox(20) = txt結婚T
        gcntTextBox(21) = txt職業F
        gcntTextBox(22) = txt職業T
        gcntTextBox(23) = txtDM発行F
        gcntTextBox(24) = txtDM発行T
        gcntTextBox(25) = txt入会日付F
        gcntTextBox(26) = txt入会日付T
        gcntTextBox(27) = txt集計期間F
        gcntTextBox(28) = txt集計期間T
        gcntTextBox(29) = txt最終来店日F
        gcntTextBox(30) = txt最終来店日T
        gcntTextBox(31) = txt期間買上額F
        gcntTextBox(32) = txt期間買上額T
        gcntTextBox(33) = txt自由区分1F
        gcntTextBox(34) = txt自由区分1T
        gcntTextBox(35) = txt自由区分2F
        gcntTextBox(36) = txt自由区分2T
        gcntTextBox(37) = txt自由区分3F
        gcntTextBox(38) = txt自由区分3T
        gcntTextBox(39) = txt自由区分4F
        gcntTextBox(40) = txt自由区分4T
        gcntTextBox(41) = txt自由区分5F
        gcntTextBox(42) = txt自由区分5T
        gcntTextBox(43) = txt自由区分6F
        gcntTextBox(44) = txt自由区分6T
        gcntTextBox(45) = txt売上日付F
        gcntTextBox(46) = txt売上日付T
        gcntTextBox(47) = txt売上店舗F
        gcntTextBox(48) = txt売上店舗T
        gcntTextBox(49) = txt売上部門F
        gcntTextBox(50) = txt売上部門T
        gcntTextBox(51) = txt売上商品F
        gcntTextBox(52) = txt売上商品T
        gcntTextBox(53) = txt売上金額F
        gcntTextBox(54) = txt売上金額T
        gcntTextBox(55) = txtポイントF
        gcntTextBox(56) = txtポイントT
        gcntTextBox(57) = txt有効日付F
        gcntTextBox(58) = txt有効日付T
        gcntTextBox(59) = txt売上回数F
        gcntTextBox(60) = txt売上回数T
        gcntTextBox(61) = txt顧客F
        gcntTextBox(62) = txt顧客T
        gcntTextBox(63) = txt売上品番F
        gcntTextBox(64) = txt売上品番T
        gcntTextBox(65) = txt発行店舗
        gcntTextBox(66) = txt発行店舗
        gcntTextBox(69) = txt売上PSF
        gcntTextBox(70) = txt売上PST
        gcntTextBox(71) = txt売上属性F
        gcntTextBox(72) = txt売上属性T
        gcntTextBox(73) = txt売上ゾーンF
        gcntTextBox(74) = txt売上ゾーンT

        ' Slots that were never assigned, such as 67 and 68, stay Nothing and are skipped, so only
        ' registered boxes get the three handlers.
        Dim intLoopCnt As Integer
        For intLoopCnt = 1 To gintMax項目
            If Not gcntTextBox(intLoopCnt) Is Nothing Then
                AddHandler gcntTextBox(intLoopCnt).Leave, AddressOf subTextBox_Leave
                AddHandler gcntTextBox(intLoopCnt).GotFocus, AddressOf subTextBox_GotFocus
                AddHandler gcntTextBox(intLoopCnt).MouseClick, AddressOf subTextBox_MouseClick
            End If
        Next

        ' Both panels are initialised before their arrays are filled, and the header is drawn only
        ' after all nine name slots are set.
        CntHP.mcntHP_Init()
        CntFP.mcntFP_Init()

        CntHP.mcntHP_NAME(0) = gudt項目Data(0).mstrMemo1.Trim()
        CntHP.mcntHP_NAME(1) = gstrPGMID
        CntHP.mcntHP_NAME(2) = gstrVER
        CntHP.mcntHP_NAME(3) = "店舗番号:"
        CntHP.mcntHP_NAME(4) = Format(gintIni店舗, "####0")
        CntHP.mcntHP_NAME(5) = "端末番号:"
        CntHP.mcntHP_NAME(6) = Format(gintIni端末, "####0")
        CntHP.mcntHP_NAME(7) = "担当者:"
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")

        Call CntHP.mcntHP_Disp()

        '  <<<<<<<<<<<<<<<<<<<<<  Start F_KEY   (Fsee)  >>>>>>>>>>>>>>>>>>>>>>>>
        CntFP.mcntFPintF_FUNC(0) = True
        CntFP.mcntFPintF_FUNC(1) = True           '1
        CntFP.mcntFPstrL_NAME(1) = "F" & 1
        CntFP.mcntFPstrB_NAME(1) = "終了"
        CntFP.mcntFPcolBColor(1) = Color.LightCoral
        CntFP.mcntFPcolFColor(1) = Color.Black

        CntFP.mcntFPintF_FUNC(2) = True           '2
        CntFP.mcntFPstrL_NAME(2) = "F" & 2
        CntFP.mcntFPstrB_NAME(2) = "確定"
        CntFP.mcntFPcolBColor(2) = Color.White
        CntFP.mcntFPcolFColor(2) = Color.Blue
        ' F2 is offered only when gblnInFlag is set, and in that case the F1 caption changes from
        ' 終了 to 取消.
        If Not gblnInFlag Then
            CntFP.mcntFPintF_FUNC(2) = False
        Else
            CntFP.mcntFPintF_FUNC(2) = True        '2
            CntFP.mcntFPstrB_NAME(1) = "取消"
        End If

        CntFP.mcntFPintF_FUNC(3) = True            '3
        CntFP.mcntFPstrL_NAME(3) = "F" & 3
        CntFP.mcntFPstrB_NAME(3) = "中止"
        CntFP.mcntFPcolBColor(3) = Color.LightPink
        CntFP.mcntFPcolFColor(3) = Color.Red

        ' F6 and F12 start disabled. Sub前回抽出取消 and Sub顧客_DataTable_Set switch them through gFkey,
        ' and F12 comes back only when gdtbKMF has rows.
        CntFP.mcntFPintF_FUNC(6) = False          '6
        CntFP.mcntFPstrL_NAME(6) = "F" & 6
        CntFP.mcntFPstrB_NAME(6) = "前回取消"
        CntFP.mcntFPcolBColor(6) = Color.White
        CntFP.mcntFPcolFColor(6) = Color.Orange

        CntFP.mcntFPintF_FUNC(11) = True          '11
        CntFP.mcntFPstrL_NAME(11) = "F" & 11
        CntFP.mcntFPstrB_NAME(11) = "抽出"
        CntFP.mcntFPcolBColor(11) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(11) = Color.DarkGreen

        CntFP.mcntFPintF_FUNC(12) = False         '12
        CntFP.mcntFPstrL_NAME(12) = "F" & 12
        CntFP.mcntFPstrB_NAME(12) = "実行"
        CntFP.mcntFPcolBColor(12) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(12) = Color.DarkGreen

        CntFP.mcntFPintF_FUNC(13) = True          '13
        ' Slots 13 to 24 are the second key page, drawn by cntsubFP_Disp(2) while Shift is held.
        ' Their labels restart at F1, so slot 13 reads F1 and slot 17 reads F5.
        CntFP.mcntFPstrL_NAME(13) = "F" & 1
        CntFP.mcntFPstrB_NAME(13) = "担当者"
        CntFP.mcntFPcolBColor(13) = Color.LightGray
        CntFP.mcntFPcolFColor(13) = Color.Black

        CntFP.mcntFPintF_FUNC(17) = True          '17
        CntFP.mcntFPstrL_NAME(17) = "F" & 5
        CntFP.mcntFPstrB_NAME(17) = "設定"
        CntFP.mcntFPcolBColor(17) = Color.LightGray
        CntFP.mcntFPcolFColor(17) = Color.Black

        ' Copies the initial enable flags into gFkey, which later code edits before pushing them
        ' back to the panel through subFkey_Function.
        For intLoopCnt = 1 To 24
            gFkey(intLoopCnt) = CntFP.mcntFPintF_FUNC(intLoopCnt)
        Next intLoopCnt

        CntFP.cntsubFP_Disp(1)

        ' The definition file must be loaded into gudt項目Data before the screen is initialised and
        ' before any box gains focus, because the focus handlers read mintTabStop and mstrMemo1
        ' from it.
        Call subXml_画面定義_Read()
        Call sub画面初期化()

        ' Checking this button raises its CheckedChanged handler, which already sets gint処理 to 1.
        ' The explicit assignment and SubTab_control call below repeat that state.
        rbn顧客のみ.Checked = True
        rbn全対象.Enabled = True
        rbn売上のみ.Enabled = True

        gint処理 = 1
        Call SubTab_control()

        ' Keeps calling subTANTO_Get until header slot 8 holds a staff number above zero. CLng
        ' throws if that slot holds text that is not numeric.
        CntHP.mcntHP_NAME(8) = Format(glngIni担当者, "####0")
        Call subTANTO_Get(True)
        Do While CLng(CntHP.mcntHP_NAME(8)) <= 0
            Call subTANTO_Get(False)
        Loop
        Call CntHP.mcntHP_Disp()

        ' Starts focus on the control that follows rbn全対象 in tab order.
        Me.SelectNextControl(rbn全対象, True, True, True, True)
        WelvolorTextBox.WelvolorTextBox.WelvolorExitCheckSh = True
        gblnChk_Cancel = False

        ' With gblnInFlag the rows already in gdtbKMF are kept and F12 is enabled. Otherwise the
        ' table's columns are built and its rows emptied. Columns.Add throws on a duplicate name,
        ' so SubKMF_DataTable_New must not run on a table that already has a CD column.
        If gblnInFlag Then
            gFkey(12) = True
            Call subFkey_Function()
            lbl抽出顧客.Text = Format(gdtbKMF.Rows.Count, "#0")
        Else
            Call SubKMF_DataTable_New()
            lbl抽出顧客.Text = "0"
            gdtbKMF.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Only when radio item 2 has mintFlag = 1, it turns command argument 1 into one of six check
    ''' flags. "3" sets Nm3. An empty, non-numeric, 0, 6 or out-of-range value such as "7" sets Nm6.
    ''' Flags are only ever set to True here, never cleared.
    ''' </summary>
    Private Sub subCommand_処理()
        With gudtラジオボックス項目Data(2)
            If .mintFlag = 1 Then
                If gudtCommandData(1).mstrCommand = "" Then
                    .mblnchkNm6_Chk = True
                ElseIf Not IsNumeric(gudtCommandData(1).mstrCommand) Then
                    .mblnchkNm6_Chk = True
                Else
                    Select Case CInt(gudtCommandData(1).mstrCommand)
                        Case 0
                            .mblnchkNm6_Chk = True
                        Case 1
                            .mblnchkNm1_Chk = True
                        Case 2
                            .mblnchkNm2_Chk = True
                        Case 3
                            .mblnchkNm3_Chk = True
                        Case 4
                            .mblnchkNm4_Chk = True
                        Case 5
                            .mblnchkNm5_Chk = True
                        Case 6
                            .mblnchkNm6_Chk = True
                        Case Else
                            .mblnchkNm6_Chk = True
                    End Select
                End If
            End If
        End With
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Pushes all 24 gFkey flags into the panel and redraws the first page. Callers change gFkey
    ''' first and then call this.
    ''' </summary>
    Private Sub subFkey_Function()
        Dim intLoopCnt As Integer
        For intLoopCnt = 1 To 24
            CntFP.mcntFPintF_FUNC(intLoopCnt) = gFkey(intLoopCnt)
        Next
        CntFP.cntsubFP_Disp(1)
    End Sub
    ''' <summary>
    ''' Uses the Tag-to-item mapping (Tag + 1) \ 2. If the item's mintTabStop is 0, focus moves
    ''' straight on to the next control after setting gblnChk_Cancel, as the arrow keys do.
    ''' Otherwise the item's memo is shown as help text.
    ''' </summary>
    Private Sub subTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Idx As Integer

        Idx = (CInt(CType(sender, TextBox).Tag) + 1) \ 2

        If gudt項目Data(Idx).mintTabStop = 0 Then
            gblnChk_Cancel = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        Else
            lblMemo1.Text = gudt項目Data(Idx).mstrMemo1
        End If
    End Sub
    ''' <summary>
    ''' While gblnERR_On is set, the newly active control is not recorded in gconCONTROL and the
    ''' selection is left as is.
    ''' </summary>
    Private Sub subTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        If gblnERR_On = True Then
            Exit Sub
        End If
        gconCONTROL = Me.ActiveControl
        CType(sender, TextBox).SelectionLength = 0
    End Sub
    Private Sub subTextBox_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        CType(sender, TextBox).SelectAll()
    End Sub
    Private Sub gbx対象範囲_GotFocus(sender As Object, e As EventArgs) Handles gbx対象範囲.GotFocus
        lblMemo1.Text = Nothing

    End Sub
    ''' <summary>
    ''' The three radio buttons set the mode: 1 means customer criteria only, 2 means sales only, 3
    ''' means both. Each one refreshes the tab captions and page, and the checked button is drawn in
    ''' red.
    ''' </summary>
    Private Sub rbn全対象_CheckedChanged(sender As Object, e As EventArgs) Handles rbn全対象.CheckedChanged
        If rbn全対象.Checked = True Then
            rbn全対象.ForeColor = Color.Red
            gint処理 = 3
            SubTab_control()
        Else
            rbn全対象.ForeColor = Color.Black
        End If
    End Sub
    Private Sub rbn全対象_GotFocus(sender As Object, e As EventArgs) Handles rbn全対象.GotFocus
        lblMemo1.Text = Nothing

    End Sub
    Private Sub rbn顧客のみ_CheckedChanged(sender As Object, e As EventArgs) Handles rbn顧客のみ.CheckedChanged
        If rbn顧客のみ.Checked = True Then
            rbn顧客のみ.ForeColor = Color.Red
            gint処理 = 1
            SubTab_control()
        Else
            rbn顧客のみ.ForeColor = Color.Black
        End If

    End Sub
    Private Sub rbn顧客のみ_GotFocus(sender As Object, e As EventArgs) Handles rbn顧客のみ.GotFocus
        lblMemo1.Text = Nothing

    End Sub
    Private Sub rbn売上のみ_CheckedChanged(sender As Object, e As EventArgs) Handles rbn売上のみ.CheckedChanged
        If rbn売上のみ.Checked = True Then
            rbn売上のみ.ForeColor = Color.Red
            gint処理 = 2
            SubTab_control()
        Else
            rbn売上のみ.ForeColor = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' Blanks both captions and then labels only the pages the mode allows. Mode 3 opens on page 0.
    ''' Any other value leaves both captions blank and the page unchanged.
    ''' </summary>
    Private Sub SubTab_control()
        Tab顧客選択.Text = ""
        Tab売上選択.Text = ""

        Select Case gint処理
            Case 1
                Tab顧客選択.Text = "顧客選択"
                Tab選択.SelectedIndex = 0
            Case 2
                Tab売上選択.Text = "売上選択"
                Tab選択.SelectedIndex = 1
            Case 3
                Tab顧客選択.Text = "顧客選択"
                Tab売上選択.Text = "売上選択"
                Tab選択.SelectedIndex = 0
        End Select

    End Sub

    ''' <summary>
    ''' Sends the user back when they pick a page the mode forbids: page 0 in mode 2 goes to page 1,
    ''' and page 1 in mode 1 goes to page 0. The reassignment raises Selected again, but the new
    ''' page then matches the mode, so it stops there.
    ''' </summary>
    Private Sub Tab選択_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles Tab選択.Selected

        Select Case Tab選択.SelectedIndex
            Case 0 'gint処理 = 1 Or gint処理 = 3
                If gint処理 = 2 Then
                    Tab選択.SelectedIndex = 1
                End If
            Case 1 ' gint処理 = 2 Or gint処理 = 3
                If gint処理 = 1 Then
                    Tab選択.SelectedIndex = 0
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Draws one tab caption centred in its bounds, red on a transparent background for the
    ''' selected tab and gray on white for the others. The test is an exact match, so a state that
    ''' combines Selected with other flags gets the normal colours.
    ''' </summary>
    Private Sub TabCon_Draw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        ' TabControlオブジェクト
        Dim tab As TabControl = CType(sender, TabControl)
        ' TabContorolとTabPageのText
        Dim tabName As String = tab.TabPages(e.Index).Text

        ' StringFormatオブジェクト
        Dim sf As New StringFormat()

        'サイズを取得
        Dim r As Rectangle = e.Bounds

        ' TabControlのTextの位置を中央に設定
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        ' 選択されていればタブが反転する
        Dim b As Brush
        Dim bg As Brush
        If e.State = DrawItemState.Selected Then
            ' タブ選択時の色
            b = Brushes.Red
            ' 背景色
            bg = Brushes.Transparent
        Else
            ' 通常の文字色
            b = Brushes.Gray
            ' 通常の背景色
            bg = Brushes.White
        End If

        ' 背景色を塗る
        e.Graphics.FillRectangle(bg, e.Bounds)

        ' 文字を描画
        e.Graphics.DrawString(tabName, e.Font, b, r, sf)
    End Sub

    ''' <summary>
    ''' Shift shows the second key page. Keys F1 (112) to F24 (135) become panel numbers 1 to 24 by
    ''' subtracting 111, so F5 (116) gives 5.
    ''' </summary>
    Private Sub mFrmH1003KT_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Dim intCONTROL_INDEX As Integer

        If e.KeyCode = Keys.ShiftKey Then

            CntFP.cntsubFP_Disp(2)

        ElseIf e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then

            CntFP.Focus()
            CntFP.cntFkey_Down_Chk(e.KeyCode - 111)

        ElseIf e.KeyCode = Keys.Home Then

            ' Home uses the same Tag-to-item mapping and runs subHome_Key_Down only for items
            ' whose mintHome is positive.
            intCONTROL_INDEX = CInt((CLng(Me.ActiveControl.Tag) + 1) \ 2)
            If gudt項目Data(intCONTROL_INDEX).mintHome > 0 Then
                Call subHome_Key_Down(intCONTROL_INDEX)
            End If

        ElseIf e.KeyCode = Keys.Up Then
            gblnChk_Cancel = True
            Me.SelectNextControl(Me.ActiveControl, False, True, True, True)

        ElseIf e.KeyCode = Keys.Down Then
            gblnChk_Cancel = True
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        ElseIf e.KeyCode = Keys.PageUp Then
            ' PageUp moves to the control after rbn全対象 and PageDown to the one before it, with
            ' wrapping. Like the arrow keys, both set gblnChk_Cancel before moving focus.
            gblnChk_Cancel = True
            Me.SelectNextControl(rbn全対象, True, True, True, True)

        ElseIf e.KeyCode = Keys.PageDown Then
            gblnChk_Cancel = True
            Me.SelectNextControl(rbn全対象, False, True, True, True)

        End If
    End Sub

    ''' <summary>
    ''' Releasing Shift restores the first key page. Every key-up is marked handled, not only Shift.
    ''' </summary>
    Private Sub mFrmH1003KT_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Keys.ShiftKey Then

            CntFP.cntsubFP_Disp(1)

        End If
        e.Handled = True
    End Sub

    Private Sub Tab選択_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Tab選択.SelectedIndexChanged

    End Sub

    Private Sub Tab顧客選択_Click(sender As Object, e As EventArgs) Handles Tab顧客選択.Click

    End Sub

    Private Sub txt売上メーカーT_TextChanged(sender As Object, e As EventArgs) Handles txt売上メーカーT.TextChanged

    End Sub

    Private Sub lbl売上PS_Click(sender As Object, e As EventArgs) Handles lbl売上PS.Click

    End Sub

    ''' <summary>
    ''' Gives gdtbKMF an Int64 CD primary key, which lets Rows.Find look up codes, and an Int32 NEW
    ''' flag that defaults to 0.
    ''' </summary>
    Private Sub SubKMF_DataTable_New()

        gdtbKMF.Clear()

        Dim clmPrimaryKey(0) As DataColumn
        clmPrimaryKey(0) = gdtbKMF.Columns.Add("CD", GetType(Int64))
        gdtbKMF.Columns("CD").DefaultValue = 0

        gdtbKMF.PrimaryKey = clmPrimaryKey

        gdtbKMF.Columns.Add("NEW", GetType(Int32))
        gdtbKMF.Columns("NEW").DefaultValue = 0

    End Sub
    ''' <summary>
    ''' Merges the rows of dtbDT into gdtbKMF by CD. Codes already present are left untouched,
    ''' including their NEW value, and unseen codes are added with NEW = 1. For example, a table
    ''' holding {100} merged with {100, 200, 200} gains only 200, because the second 200 is found by
    ''' then, so the count becomes 2.
    ''' </summary>
    Private Sub Sub顧客_DataTable_Set(dtbDT As DataTable)

        Dim cmnKey(0) As Object
        Dim intLoopCnt As Integer

        Dim drwNEW As DataRow
        Dim drwDT As DataRow

        With dtbDT

            For intLoopCnt = 0 To .Rows.Count - 1
                drwNEW = .Rows(intLoopCnt)

                cmnKey(0) = CLng(drwNEW("CD"))

                drwDT = gdtbKMF.Rows.Find(cmnKey)

                If drwDT Is Nothing Then
                    drwDT = gdtbKMF.NewRow
                    drwDT("CD") = CLng(drwNEW("CD"))
                    drwDT("NEW") = 1
                    gdtbKMF.Rows.Add(drwDT)

                End If
            Next

        End With

        ' F12 is always switched off first and switched back on only if the table has rows, so an
        ' empty table leaves it disabled.
        gFkey(12) = False
        Call subFkey_Function()

        If gdtbKMF.Rows.Count > 0 Then
            gFkey(12) = True
            Call subFkey_Function()
        End If
        lbl抽出顧客.Text = Format(gdtbKMF.Rows.Count, "#0")

    End Sub
    ''' <summary>
    ''' ReDim with upper bound intMax creates intMax + 1 elements. With 3 rows, slots 0 to 2 receive
    ''' codes, slot 3 stays 0, and mintKMF_Max holds the count, 3.
    ''' </summary>
    Private Sub SubKMF_DataTable_Out()

        Dim intMax As Integer
        Dim intLoopCnt As Integer

        Dim drwKMF As DataRow

        intMax = gdtbKMF.Rows.Count
        With gFrm顧客抽出一覧
            ReDim .mlngKMF(intMax)
            .mintKMF_Max = intMax

            For intLoopCnt = 0 To intMax - 1
                drwKMF = gdtbKMF.Rows(intLoopCnt)
                .mlngKMF(intLoopCnt) = CLng(drwKMF("CD"))
            Next intLoopCnt

        End With

    End Sub
    ''' <summary>
    ''' Removes every row whose NEW flag is 1 and then resets F12 and the count the same way the
    ''' merge does.
    ''' </summary>
    Private Sub Sub前回抽出取消()

        Dim intLoopCnt As Integer
        Dim intNEW As Integer

        Dim drwNEW As DataRow

        gFkey(6) = False
        Call subFkey_Function()

        ' Walks backwards so that RemoveAt does not shift rows that have not been visited yet.
        For intLoopCnt = gdtbKMF.Rows.Count - 1 To 0 Step -1
            drwNEW = gdtbKMF.Rows(intLoopCnt)
            intNEW = CInt(drwNEW("NEW"))
            If intNEW = 1 Then
                gdtbKMF.Rows.RemoveAt(intLoopCnt)
            End If
        Next

        gFkey(12) = False
        Call subFkey_Function()

        If gdtbKMF.Rows.Count > 0 Then
            gFkey(12) = True
            Call subFkey_Function()
        End If

        lbl抽出顧客.Text = Format(gdtbKMF.Rows.Count, "#0")

    End Sub
    ''' <summary>
    ''' Finds the definition file and loads it. A type-1 system looks under mstrSYSTEM_DIR first and
    ''' falls back to gstrAPL_PATH, and other types use gstrAPL_PATH only. A missing file goes
    ''' through subXML_NoFile instead, followed by the same two set-up steps.
    ''' </summary>
    Private Sub subXml_画面定義_Read()

        Dim objStreamReader As StreamReader

        With gobjCommDB
            If .gintSYS_TYPE = 1 Then
                mstrXml画面定義_File = .mstrSYSTEM_DIR & mstr画面定義_File
                If File.Exists(mstrXml画面定義_File) = False Then
                    mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File
                End If
            Else
                mstrXml画面定義_File = gstrAPL_PATH & mstr画面定義_File
            End If
        End With

        If File.Exists(mstrXml画面定義_File) = True Then

            objStreamReader = New StreamReader(mstrXml画面定義_File, Shift_JIS)

            Try
                Me.mXml画面定義 = CType(serializer.Deserialize(objStreamReader), XmlData)
                objStreamReader.Close()

                Call subXml_to_項目Data()
                Call sub画面項目セット処理()

            Catch ex As System.Exception
                With gobjCommDB
                    If .FncGET_MSG(90, 90) = True Then
                        MsgBox(.mstrMsg_1)
                    End If
                End With
                objStreamReader.Close()
                Me.Close()
            End Try

        Else
            Call subXML_NoFile()
            Call subXml_to_項目Data()
            Call sub画面項目セット処理()
        End If

    End Sub


End Class
