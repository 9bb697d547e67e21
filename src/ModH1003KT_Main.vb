Option Explicit On

''' <summary>
''' 顧客抽出 H1003KT: the globals, the screen-definition structures and the start.
''' </summary>
Public Module ModH1003KT_Main

#Region "構造体"
    '画面項目定義（INI\H1003KT_顧客抽出.xml の各項目行）
    Public Structure udt項目Data
        Dim mstrName As String          '項目名
        ''' <summary>
        ''' subCboデータ設定 loads and binds an item's combos only when this is exactly 1. Any other
        ''' value leaves them unbound.
        ''' </summary>
        Dim mintFlag As Integer         '利用フラグ
        Dim mintKey As Integer
        Dim mintPosX As Integer
        Dim mintPosY As Integer
        Dim mintIndex As Integer        'TabIndex
        Dim mintTabStop As Integer      'TabStop
        ''' <summary>
        ''' subHome_Key_Down reads this. A value of 900 opens the calendar and returns. Any other
        ''' value becomes the picker's master number, except for entry 0, which always uses master
        ''' 14.
        ''' </summary>
        Dim mintHome As Integer         'ホームポジション（マスタ番号、900:カレンダー）
        Dim mintOrder As Integer
        Dim mintNoteFlag As Integer     '注意事項フラグ
        Dim mstrNoteContents As String  '注意事項内容
        ''' <summary>
        ''' For item 12, clicking the label runs the tag handling only when this is not 1.
        ''' </summary>
        Dim mintToTxtFlag As Integer    'TOテキスト使用フラグ
        ''' <summary>
        ''' For item 12, an empty DM issue From or To box is refilled from these values on
        ''' LostFocus.
        ''' </summary>
        Dim mlngInitFrom As Long        '初期表示（From）
        Dim mlngInitTo As Long          '初期表示（To）
        Dim mstrInitFrom As String      '初期表示（From）文字項目
        Dim mstrInitTo As String        '初期表示（To）文字項目
        Dim mintNnsMaxByte As Integer   'NNS入力可能Byte
        ''' <summary>
        ''' With 1, pressing Enter on a non-zero From value makes the next From LostFocus copy From
        ''' into To through gblnFromTo.
        ''' </summary>
        Dim mintCopyFlag As Integer     'From→To 複写フラグ
        ''' <summary>
        ''' On F12, entry 0's memo becomes the list screen's header title, with full-width and
        ''' half-width spaces removed.
        ''' </summary>
        Dim mstrMemo1 As String         'ﾒﾓ1
        Dim mstrMemo2 As String         'ﾒﾓ2
    End Structure

    'チェックボックス・ラジオボックス定義
    Public Structure udtボックス項目Data
        Dim mintFlag As Integer
        Dim mstrGbxNm As String
        Dim mintLocationX As Integer
        Dim mintLocationY As Integer
        Dim mintSizeWidth As Integer
        Dim mintSizeHeight As Integer
        Dim mblnchkNm1Flag As Boolean
        Dim mintchkNm1_X As Integer
        Dim mintchkNm1_Y As Integer
        Dim mstrchkNm1 As String
        Dim mblnchkNm1_Chk As Boolean
        Dim mblnchkNm2Flag As Boolean
        Dim mintchkNm2_X As Integer
        Dim mintchkNm2_Y As Integer
        Dim mstrchkNm2 As String
        Dim mblnchkNm2_Chk As Boolean
        Dim mblnchkNm3Flag As Boolean
        Dim mintchkNm3_X As Integer
        Dim mintchkNm3_Y As Integer
        Dim mstrchkNm3 As String
        Dim mblnchkNm3_Chk As Boolean
        Dim mblnchkNm4Flag As Boolean
        Dim mintchkNm4_X As Integer
        Dim mintchkNm4_Y As Integer
        Dim mstrchkNm4 As String
        Dim mblnchkNm4_Chk As Boolean
        Dim mblnchkNm5Flag As Boolean
        Dim mintchkNm5_X As Integer
        Dim mintchkNm5_Y As Integer
        Dim mstrchkNm5 As String
        Dim mblnchkNm5_Chk As Boolean
        Dim mblnchkNm6Flag As Boolean
        Dim mintchkNm6_X As Integer
        Dim mintchkNm6_Y As Integer
        Dim mstrchkNm6 As String
        Dim mblnchkNm6_Chk As Boolean
    End Structure

    'コマンド引数
    Public Structure udtCommandData
        Dim mstrCommand As String
    End Structure
#End Region

#Region "画面定義"
    Public Const gstrPGMID As String = "H1003KT"
    Public gstrVER As String
    Public gintMax項目 As Integer = 74
    ''' <summary>
    ''' An upper bound of 37 gives 38 entries, 0 to 37. The combo setup reads index 37, the sales
    ''' zone.
    ''' </summary>
    Public gudt項目Data(37) As udt項目Data
    Public gudtチェックボックス項目Data(2) As udtボックス項目Data
    Public gudtラジオボックス項目Data(3) As udtボックス項目Data
    Public gudt帳票ヘッダー項目Data(4) As Frm顧客抽出一覧.udt帳票ヘッダー
    Public gudtCommandData(5) As udtCommandData
    Public gcntTextBox(74) As NnsTextBox.NnsTextBox
    Public gFkey(24) As Boolean
    ''' <summary>
    ''' Six captions, at indexes 0 to 5, for free categories 1 to 6. They are read from name master
    ''' codes 91 to 96 with sub 0. A failed lookup leaves Nothing. The lookup key uses them as
    ''' picker labels.
    ''' </summary>
    Public gstrFreeCodeName(5) As String
    Public gHeaderTitle As String
    Public gstrPrinterNm As String
#End Region

#Region "DB・クラス"
    ''' <summary>
    ''' Used for messages and CSV writing. Its connection is also handed to each picker.
    ''' </summary>
    Public gobjCommDB As New clsCommDB.mclsCommDB
    Public gcnnMate As New Oracle.DataAccess.Client.OracleConnection
    Public gcmdMate As New Oracle.DataAccess.Client.OracleCommand
    Public gDBTable As New DataTable
    Public gobjTenpo As New clsTENPO.clsTENPO
    Public gobjTanto As New clsTANTO.clsTANTO
    Public gobjZipmf As New clsZIPMF.clsZIPMF
    ''' <summary>
    ''' This is one shared instance, so callers set company, main and sub code before every
    ''' fncSname_Check call.
    ''' </summary>
    Public gobjSName As New clsSNAME.clsSNAME
    Public gobjBumon As New clsBUMON.clsBUMON
    Public gobjSyohn As New clsSYOHN.clsSyohin
    Public gobjKmf As New clsKMF.clsKMF
    Public gobjHINBAN As New clsHINBAN.clsHINBAN
    Public gobjMaker As New clsMAKER.clsMAKER
    Public gobjPassWord As New FrmPassWord.mFrmPassWord
    Public gFrmMs_Get As New frmMASTER_GET.mfrmMASTER_GET
    ''' <summary>
    ''' One instance serves every F12 press. Its staff, header and mode are set again before each
    ''' ShowDialog, and dtbOutTable is read only when blnOutFlag is set.
    ''' </summary>
    Public gFrm顧客抽出一覧 As New Frm顧客抽出一覧.mFrm顧客抽出一覧
    Public gFrm部門選択 As New Frm部門選択.mFrm部門選択
    Public gFrmメーカー選択 As New Frmメーカー選択.mFrmメーカー選択
    Public gFrm売上店舗選択 As New Frm売上店舗選択.mFrm売上店舗選択
#End Region

#Region "データテーブル"
    ''' <summary>
    ''' F12 replaces these rows with the list's selection, each added with NEW = 0, and F3 empties
    ''' the table.
    ''' </summary>
    Public gdtbKMF As New DataTable         '抽出顧客（CD, NEW）
    ''' <summary>
    ''' The CSV export writes 21 lines for each row and needs a numeric TENPO column. A TENPO of
    ''' 99999 marks the store-total row.
    ''' </summary>
    Public gdtbSelectKMF As DataTable
    'マスタ名称（最初の参照時に作成）
    Public gdtbTenpo As DataTable
    Public gdtbTanto As DataTable
    Public gdtbMaker As DataTable
    Public gdtbBumon As DataTable
    Public gdtbZipMF As DataTable
    ''' <summary>
    ''' These tables are filled by subGetSname with main codes 90, 91 to 96 and 13. Each combo shows
    ''' the NM column.
    ''' </summary>
    Public gdtbChiku As DataTable
    Public gdtbFree1 As DataTable
    Public gdtbFree2 As DataTable
    Public gdtbFree3 As DataTable
    Public gdtbFree4 As DataTable
    Public gdtbFree5 As DataTable
    Public gdtbFree6 As DataTable
    Public gdtbZone As DataTable
    Public gdtbRank As DataTable
    Public gdtbSyoken As DataTable
    Public gdtbSykgy As DataTable
    Public gdtbLstNm As DataTable
#End Region

#Region "制御"
    ''' <summary>
    ''' Set True before a picker or F13 moves focus, so the LostFocus checks are skipped. Each DM
    ''' issue LostFocus then sets it to its box's NnsErrValue, so an error in one field skips the
    ''' next field's checks.
    ''' </summary>
    Public gblnChk_Cancel As Boolean
    ''' <summary>
    ''' Raised when a DM issue LostFocus refills or rejects input. The next function key with no
    ''' case of its own is then swallowed once, and the flag is cleared.
    ''' </summary>
    Public gblnERR_On As Boolean
    Public gblnFromTo As Boolean
    Public gblnInFlag As Boolean
    ''' <summary>
    ''' F1 sets False and F2 sets True, each after calling Me.Close.
    ''' </summary>
    Public gblnOutFlag As Boolean
    Public gconCONTROL As Control
    Public gint処理 As Integer              '1:顧客 2:売上 3:顧客＆売上
    Public gstrAPL_PATH As String
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer
#End Region

#Region "初期設定ファイルの写し"
    ''' <summary>
    ''' Company code passed to the picker, the name master lookups and the customer lookup.
    ''' </summary>
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintIni複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer
    Public gstrIniプリンター As String
    Public gintIni週開始曜日 As Integer
    Public gintIniTotalPage As Integer
    Public gintIniDMType As Integer
#End Region

    ''' <summary>単独起動: 顧客抽出画面を開く（DB は画面の Load が開く）</summary>
    Public Sub Main()
        ' Visual styles must be turned on before the form creates its controls. Application.Run
        ' blocks until the form closes, so the program ends with the screen.
        Application.EnableVisualStyles()
        Application.Run(New mFrmH1003KT())
    End Sub

End Module
