' Sets up and tears down the form's shared state. A caller passes in its common database object
' and connection through the write-only properties, which store them in module-level globals. On
' Load, the form either opens its own connection through that common object or reuses the one
' passed in. It then gives the connection and common object to every helper object and sub-form,
' copies the XML initial settings into globals and prepares the screen. mblnDBOpen records which
' path was taken, and FormClosed uses it to decide whether shutdown is this form's job. Load reads
' gcnnMate.State and calls into gobjCommDB, so both properties need a value before the form loads.
Option Explicit On

Imports H1003KT.ModH1003KT_Main


Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    '　メンバー変数の宣言
    '　手入力パラメータ
    Public WriteOnly Property blnInFlag() As Boolean
        Set(ByVal value As Boolean)
            gblnInFlag = value
        End Set
    End Property

    '　OracleDBオープン済であれば引数からメンバー変数に設定する
    '　clsCommDBクラスのインスタンス
    Public WriteOnly Property objCOMMDB() As clsCommDB.mclsCommDB
        Set(ByVal value As clsCommDB.mclsCommDB)
            ' The common DB object stored here is what Load uses to start up, open the database
            ' and read settings.
            gobjCommDB = value
        End Set
    End Property

    '　VB.NETで開発した場合は必要のない項目
    '　ただし、作成した関数においても接続オブジェクトの状況をチェックする関数を作成
    '　接続オブジェクト
    Public WriteOnly Property cnnMate() As Oracle.DataAccess.Client.OracleConnection
        Set(ByVal value As Oracle.DataAccess.Client.OracleConnection)
            ' On Load, this connection's State decides whether the form opens its own connection
            ' and so takes on closing it.
            gcnnMate = value
        End Set
    End Property

    '　親フォームのデータテーブルをメンバー変数に設定(モーダレスフォームの場合)
    Public Property dtbTable() As DataTable
        Set(ByVal value As DataTable)
            ' The table is kept in gdtbKMF, and the getter returns that same reference.
            gdtbKMF = value
        End Set
        Get
            Return gdtbKMF
        End Get
    End Property

    '　データ検索それとも戻る
    Public ReadOnly Property blnOutFlag() As Boolean
        Get
            Return gblnOutFlag
        End Get
    End Property

    Private Sub mFrmH1003KT_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Shutdown runs only when Load opened the connection itself, so a connection supplied by a
        ' caller is left open.
        If mblnDBOpen = True Then
            '-------カスタムコントロール(Point)------------
            gobjCommDB.Xml初期設定.Xml担当者 = Format$(glngIni担当者, "#0")
            gobjCommDB.Xml初期設定.Xml担当Level = Format$(gintIni担当Level, "0")
            gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast
            ' The settings are assigned before the common shutdown call and before the connection
            ' is closed.
            Call gobjCommDB.psb共通終了()
            '========Finish Databace==========
            gobjCommDB.mcnnMate.Close()
            '★☆まとめて開放☆★
            gobjTenpo = Nothing
            gobjTanto = Nothing
            gobjZipmf = Nothing
            gobjSName = Nothing
            gobjBumon = Nothing
            gobjSyohn = Nothing
            gFrmMs_Get = Nothing
            gFrm部門選択 = Nothing
            gobjHINBAN = Nothing
            gobjMaker = Nothing
            gFrmメーカー選択 = Nothing
            gFrm売上店舗選択 = Nothing
        End If
    End Sub

    Private Sub mFrmH1003KT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------VER START -------------------------------
        gstrVER = "Ver " & Me.ProductVersion

        '+++++++++++++++++++++++++++++++DBオープン START++++++++++++++++++++++++++++++++++++++++++++
        If gcnnMate.State = ConnectionState.Closed Then
            gstrAPL_PATH = Application.StartupPath              '現在のパス
            ' The startup path is handed to the common object before its start call.
            gobjCommDB.mstrPATH = gstrAPL_PATH

            ' On failure the form closes itself and leaves Load before mblnDBOpen is set True, so
            ' FormClosed skips shutdown.
            If gobjCommDB.pfc共通開始(Nothing) = False Then
                MsgBox("プログラム開始できませんでした。強制終了いたします。")
                Me.Close()
                Exit Sub
            End If

            If gobjCommDB.pfcDBOpen() = False Then
                MsgBox("データベースに接続できませんでした。強制終了いたします。")
                Me.Close()
                Exit Sub
            End If
            ' gcnnMate is replaced with the connection the common object just opened.
            gcnnMate = gobjCommDB.mcnnMate          'データベースオブジェクト
            mblnDBOpen = True
        Else
            ' When a connection was already open, the application path is taken from the common
            ' object instead of the startup folder.
            gstrAPL_PATH = gobjCommDB.mstrPATH
            mblnDBOpen = False
        End If
        '+++++++++++++++++++++++++++++++DBオープン END++++++++++++++++++++++++++++++++++++++++++++++++
        '----データベースオブジェクトの代入----------------------------------
        gobjTenpo.mcnnMate = gobjCommDB.mcnnMate
        gobjTanto.mcnnMate = gobjCommDB.mcnnMate
        gobjZipmf.mcnnMate = gobjCommDB.mcnnMate
        gobjSName.mcnnMate = gobjCommDB.mcnnMate
        gobjBumon.mcnnMate = gobjCommDB.mcnnMate
        gobjSyohn.mcnnMate = gobjCommDB.mcnnMate
        gobjKmf.mcnnMate = gobjCommDB.mcnnMate
        gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate
        gFrm顧客抽出一覧.cnnMate = gobjCommDB.mcnnMate
        gFrm部門選択.mcnnMate = gobjCommDB.mcnnMate
        gobjHINBAN.mcnnMate = gobjCommDB.mcnnMate
        gobjMaker.mcnnMate = gobjCommDB.mcnnMate
        gFrmメーカー選択.mcnnMate = gobjCommDB.mcnnMate
        gFrm売上店舗選択.mcnnMate = gobjCommDB.mcnnMate

        '----DBオブジェクトの代入----------------------------------
        gobjTenpo.mobjcommDB = gobjCommDB
        gobjTanto.mobjcommDB = gobjCommDB
        gobjZipmf.mobjcommDB = gobjCommDB
        gobjSName.mobjcommDB = gobjCommDB
        gobjBumon.mobjcommDB = gobjCommDB
        gobjSyohn.mobjcommDB = gobjCommDB
        gobjKmf.mobjcommDB = gobjCommDB
        gFrm顧客抽出一覧.CommDB = gobjCommDB
        gFrm部門選択.gobjcommDB = gobjCommDB
        gobjHINBAN.mobjcommDB = gobjCommDB
        gobjMaker.mobjcommDB = gobjCommDB
        gFrmメーカー選択.gobjcommDB = gobjCommDB
        gFrm売上店舗選択.gobjcommDB = gobjCommDB

        '---開始日時の取得-----
        gobjCommDB.pfcGetSysdate()
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time

        '----------------------------------------------------------
        '-------カスタムコントロール(Point)------------   
        gintIni会社 = gobjCommDB.Xml初期設定.Xml会社
        gintIni店舗 = gobjCommDB.Xml初期設定.Xml店舗
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = gobjCommDB.Xml初期設定.Xml端末
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = gobjCommDB.Xml初期設定.Xml担当者
        gintIni複数起動 = gobjCommDB.Xml初期設定.Xml複数起動
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = gobjCommDB.Xml初期設定.XmlCSV_READ_Last
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG
        gintIni端末Level = gobjCommDB.Xml初期設定.Xml端末Level
        gintIni担当Level = gobjCommDB.Xml初期設定.Xml担当Level
        gintIniメンテMode = gobjCommDB.Xml初期設定.XmlメンテMode
        gblnIni実行chk = gobjCommDB.Xml初期設定.Xml実行チェック
        gintIniSuperPassWord = gobjCommDB.Xml初期設定.XmlSuperPassWord
        gintIniPrintNo = gobjCommDB.Xml初期設定.XmlPrintNo
        gintIni検索 = gobjCommDB.Xml初期設定.Xml検索
        gintIni処理店舗 = gobjCommDB.Xml初期設定.Xml処理店舗
        gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター
        gintIni週開始曜日 = gobjCommDB.Xml初期設定.Xml週開始曜日
        gintIniTotalPage = gobjCommDB.Xml初期設定.XmlTotalPage
        gintIniDMType = gobjCommDB.Xml初期設定.XmlDMType

        '---------------------------------------------------------------------------------

        mstrCommand = Command()             'コマンド引数設定

        '---------------------------------------------------------------------------------------------------------------------------------------------------------------
        '画面の初期処理
        '---------------------------------------------------------------------------------------------------------------------------------------------------------------

        Call subXml_画面定義_Read()

        'プロジェクトGCM共通処理にてコンボボックス項目ロード処理メソッドを定義
        Call subCboデータ設定()

        'Tabの描画. Tabの追加は、下記コードをコメントアウトして修正する。
        Tab選択.DrawMode = TabDrawMode.OwnerDrawFixed
        AddHandler Tab選択.DrawItem, AddressOf TabCon_Draw
    End Sub
End Class
