''' <summary>
''' Sets up the customer-extraction settings screen and guards it with a password. When the form is
''' shown it initializes the shared header and function-key panel, enables F1, F3 and F12 with their
''' labels and colors, records the enabled flags, and draws the panel before asking for the
''' password. Function keys pressed on the form go to the panel, whose cntFkey_Down event comes back
''' to this form; only F1 has an action, which closes the form.
''' </summary>
Public Class FrmH1003KT_設定

#Region "ファンクションキー設定"
    Private Const F終了 As Integer = 1
    Private Const F中止 As Integer = 3
    Private Const F実行 As Integer = 12
    Private Fkey(24) As Boolean

    '=========================================================================
    '   処理      :  FrmH1003KT_設定_Shown イベント
    '             :
    '   戻り      :
    '   備考      :  画面表示後処理
    '             :
    '=========================================================================
    Private Sub FrmH1003KT_設定_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        '共通ヘッダーの初期化
        CntHP.mcntHP_Init()

        '共通ファンクションパネルの初期化
        CntFP.mcntFP_Init()

        '画面名のセット
        CntHP.mcntHP_NAME(0) = "顧客抽出　設定"
        ' The screen name is stored in slot 0 before mcntHP_Disp is called, so the header is drawn
        ' with it.
        CntHP.mcntHP_Disp()

        'ファンクションの使用区分の設定
        CntFP.mcntFPintF_FUNC(0) = True

        'ファンクションキーの初期値設定
        'F1　終了
        CntFP.mcntFPintF_FUNC(F終了) = True
        CntFP.mcntFPstrL_NAME(F終了) = "F1"                                 'ラベル名
        CntFP.mcntFPstrB_NAME(F終了) = "終了"                               'ボタン名
        CntFP.mcntFPcolBColor(F終了) = Color.LightCoral                     '背景色
        CntFP.mcntFPcolFColor(F終了) = Color.Black                          '前景色
        'F3   中止
        CntFP.mcntFPintF_FUNC(F中止) = True
        CntFP.mcntFPstrL_NAME(F中止) = "F3"                                 'ラベル名
        CntFP.mcntFPstrB_NAME(F中止) = "中止"                               'ボタン名
        CntFP.mcntFPcolBColor(F中止) = Color.LightPink                      '背景色
        CntFP.mcntFPcolFColor(F中止) = Color.Red                            '前景色
        'F12  実行
        CntFP.mcntFPintF_FUNC(F実行) = True
        CntFP.mcntFPstrL_NAME(F実行) = "F12"                            'ラベル名
        CntFP.mcntFPstrB_NAME(F実行) = "実行"                           'ボタン名
        CntFP.mcntFPcolBColor(F実行) = Color.WhiteSmoke                 '背景色
        CntFP.mcntFPcolFColor(F実行) = Color.DarkGreen                  '前景色

        ' Copies the panel's enabled flag for each key 1 to 24 into Fkey; index 0 of Fkey is not
        ' filled here.
        For intIndex As Integer = 1 To 24
            Fkey(intIndex) = CntFP.mcntFPintF_FUNC(intIndex)            '起動時の初期設定を記録
        Next
        'ファンクション項目設定後に呼ぶ
        CntFP.cntsubFP_Disp(1)                                          'ファンクション項目設定
        ' The password check runs last, after the panel is drawn.
        Call sub処理開始()


    End Sub
#End Region

#Region "ファンクションキーの処理"
    Private Sub FrmH1003KT_設定_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'ファンクションキー判定
        If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F12 Then
            ' Keys.F1 has code 112, so subtracting 111 turns F1 to F12 into 1 to 12, the numbering
            ' used by F終了, F中止 and F実行; for example F12 (123) becomes 12.
            CntFP.cntFkey_Down_Chk(e.KeyCode - 111)
        End If

    End Sub
    '=========================================================================
    '   処理     :  CntFP_cntFkey_Down イベント
    '=========================================================================
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        ' e is the function number passed in by the panel; F3 and F12 reach empty cases and do
        ' nothing.
        Select Case e
            Case F終了
                '--- 終了ボタンがおされた場合の処理 ---

                Me.Close()
            Case F中止

            Case F実行
        End Select

    End Sub
#End Region

#Region "処理開始"
    Private Sub sub処理開始()
        'パスワードチェック
        gobjPassWord.ShowDialog()

        ' Any value other than gintIniSuperPassWord shows the message and closes the form at once;
        ' a match leaves the screen open.
        If gobjPassWord.mintPassWord <> gintIniSuperPassWord Then
            MsgBox("パスワードが違います。処理を終了します。")
            Me.Close()
        End If
    End Sub
#End Region

End Class
