Partial Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cbo売上メーカーF = New System.Windows.Forms.ComboBox()
        Me.lbl売上メーカー = New System.Windows.Forms.Label()
        Me.lbl売上メーカーF = New System.Windows.Forms.Label()
        Me.lbl売上メーカーT = New System.Windows.Forms.Label()
        Me.btn売上店舗 = New System.Windows.Forms.Button()
        Me.lbl売上PSから = New System.Windows.Forms.Label()
        Me.txt売上PST = New NnsTextBox.NnsTextBox()
        Me.txt売上PSF = New NnsTextBox.NnsTextBox()
        Me.lbl売上PS = New System.Windows.Forms.Label()
        Me.lbl売上属性から = New System.Windows.Forms.Label()
        Me.txt売上属性T = New NnsTextBox.NnsTextBox()
        Me.txt売上属性F = New NnsTextBox.NnsTextBox()
        Me.lbl売上属性 = New System.Windows.Forms.Label()
        Me.txt売上ゾーンT = New NnsTextBox.NnsTextBox()
        Me.txt売上ゾーンF = New NnsTextBox.NnsTextBox()
        Me.lbl売上ゾーンから = New System.Windows.Forms.Label()
        Me.cbo売上ゾーンT = New System.Windows.Forms.ComboBox()
        Me.cbo売上ゾーンF = New System.Windows.Forms.ComboBox()
        Me.lbl売上ゾーン = New System.Windows.Forms.Label()
        Me.lbl売上ゾーンF = New System.Windows.Forms.Label()
        Me.lbl売上ゾーンT = New System.Windows.Forms.Label()
        Me.gbx対象範囲 = New System.Windows.Forms.GroupBox()
        Me.rbn顧客のみ = New System.Windows.Forms.RadioButton()
        Me.rbn全対象 = New System.Windows.Forms.RadioButton()
        Me.lbl郵便番号 = New System.Windows.Forms.Label()
        Me.lblDM発行 = New System.Windows.Forms.Label()
        Me.txt郵便番号F = New NnsTextBox.NnsTextBox()
        Me.txt郵便番号T = New NnsTextBox.NnsTextBox()
        Me.cbo郵便番号F = New System.Windows.Forms.ComboBox()
        Me.lbl郵便番号から = New System.Windows.Forms.Label()
        Me.cbo郵便番号T = New System.Windows.Forms.ComboBox()
        Me.txtDM発行F = New NnsTextBox.NnsTextBox()
        Me.txtDM発行T = New NnsTextBox.NnsTextBox()
        Me.lblDM発行から = New System.Windows.Forms.Label()
        Me.lblDM発行Note = New System.Windows.Forms.Label()
        Me.lbl郵便番号F = New System.Windows.Forms.Label()
        Me.lbl郵便番号T = New System.Windows.Forms.Label()
        Me.CntHP = New cntHaedPanel.cntHeadPanel()
        Me.CntFP = New cntFkeyPanel.cntFkeyPanel()
        Me.lblMemo1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl抽出顧客 = New System.Windows.Forms.Label()
        Me.rbn売上のみ = New System.Windows.Forms.RadioButton()
        Me.Tab選択 = New System.Windows.Forms.TabControl()
        Me.Tab顧客選択 = New System.Windows.Forms.TabPage()
        Me.Tab売上選択 = New System.Windows.Forms.TabPage()
        Me.lbl結婚Note = New System.Windows.Forms.Label()
        Me.lbl性別Note = New System.Windows.Forms.Label()
        Me.lbl期間買上額から = New System.Windows.Forms.Label()
        Me.lbl最終来店日から = New System.Windows.Forms.Label()
        Me.lbl集計期間から = New System.Windows.Forms.Label()
        Me.lblランクから = New System.Windows.Forms.Label()
        Me.lbl地区から = New System.Windows.Forms.Label()
        Me.lbl職業から = New System.Windows.Forms.Label()
        Me.lbl結婚から = New System.Windows.Forms.Label()
        Me.lbl性別から = New System.Windows.Forms.Label()
        Me.lbl入会日付から = New System.Windows.Forms.Label()
        Me.lbl自由区分6から = New System.Windows.Forms.Label()
        Me.lbl自由区分5から = New System.Windows.Forms.Label()
        Me.lbl自由区分4から = New System.Windows.Forms.Label()
        Me.lbl自由区分3から = New System.Windows.Forms.Label()
        Me.lbl自由区分2から = New System.Windows.Forms.Label()
        Me.lbl自由区分1から = New System.Windows.Forms.Label()
        Me.lbl誕生月から = New System.Windows.Forms.Label()
        Me.lbl抽出リストから = New System.Windows.Forms.Label()
        Me.lbl商圏から = New System.Windows.Forms.Label()
        Me.lbl担当者から = New System.Windows.Forms.Label()
        Me.lbl加入店舗から = New System.Windows.Forms.Label()
        Me.cbo最終来店日T = New System.Windows.Forms.ComboBox()
        Me.cbo最終来店日F = New System.Windows.Forms.ComboBox()
        Me.cbo集計期間T = New System.Windows.Forms.ComboBox()
        Me.cbo集計期間F = New System.Windows.Forms.ComboBox()
        Me.cboランクT = New System.Windows.Forms.ComboBox()
        Me.cboランクF = New System.Windows.Forms.ComboBox()
        Me.cbo地区T = New System.Windows.Forms.ComboBox()
        Me.cbo地区F = New System.Windows.Forms.ComboBox()
        Me.cbo職業T = New System.Windows.Forms.ComboBox()
        Me.cbo職業F = New System.Windows.Forms.ComboBox()
        Me.cbo入会日付T = New System.Windows.Forms.ComboBox()
        Me.cbo入会日付F = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分6T = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分6F = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分5T = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分5F = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分4T = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分4F = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分3T = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分3F = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分2T = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分2F = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分1T = New System.Windows.Forms.ComboBox()
        Me.cbo自由区分1F = New System.Windows.Forms.ComboBox()
        Me.cbo抽出リストT = New System.Windows.Forms.ComboBox()
        Me.cbo抽出リストF = New System.Windows.Forms.ComboBox()
        Me.cbo商圏T = New System.Windows.Forms.ComboBox()
        Me.cbo商圏F = New System.Windows.Forms.ComboBox()
        Me.cbo担当者T = New System.Windows.Forms.ComboBox()
        Me.cbo担当者F = New System.Windows.Forms.ComboBox()
        Me.cbo加入店舗T = New System.Windows.Forms.ComboBox()
        Me.cbo加入店舗F = New System.Windows.Forms.ComboBox()
        Me.txt期間買上額T = New NnsTextBox.NnsTextBox()
        Me.txt期間買上額F = New NnsTextBox.NnsTextBox()
        Me.txt最終来店日T = New NnsTextBox.NnsTextBox()
        Me.txt最終来店日F = New NnsTextBox.NnsTextBox()
        Me.txt集計期間T = New NnsTextBox.NnsTextBox()
        Me.txt集計期間F = New NnsTextBox.NnsTextBox()
        Me.txt結婚T = New NnsTextBox.NnsTextBox()
        Me.txtランクT = New NnsTextBox.NnsTextBox()
        Me.txtランクF = New NnsTextBox.NnsTextBox()
        Me.txt地区T = New NnsTextBox.NnsTextBox()
        Me.txt地区F = New NnsTextBox.NnsTextBox()
        Me.txt職業T = New NnsTextBox.NnsTextBox()
        Me.txt職業F = New NnsTextBox.NnsTextBox()
        Me.txt結婚F = New NnsTextBox.NnsTextBox()
        Me.txt性別T = New NnsTextBox.NnsTextBox()
        Me.txt性別F = New NnsTextBox.NnsTextBox()
        Me.txt入会日付T = New NnsTextBox.NnsTextBox()
        Me.txt入会日付F = New NnsTextBox.NnsTextBox()
        Me.txt自由区分6T = New NnsTextBox.NnsTextBox()
        Me.txt自由区分6F = New NnsTextBox.NnsTextBox()
        Me.txt自由区分5T = New NnsTextBox.NnsTextBox()
        Me.txt自由区分5F = New NnsTextBox.NnsTextBox()
        Me.txt自由区分4T = New NnsTextBox.NnsTextBox()
        Me.txt自由区分4F = New NnsTextBox.NnsTextBox()
        Me.txt自由区分3T = New NnsTextBox.NnsTextBox()
        Me.txt自由区分3F = New NnsTextBox.NnsTextBox()
        Me.txt自由区分2T = New NnsTextBox.NnsTextBox()
        Me.txt自由区分2F = New NnsTextBox.NnsTextBox()
        Me.txt自由区分1T = New NnsTextBox.NnsTextBox()
        Me.txt自由区分1F = New NnsTextBox.NnsTextBox()
        Me.txt誕生月T = New NnsTextBox.NnsTextBox()
        Me.txt誕生月F = New NnsTextBox.NnsTextBox()
        Me.txt抽出リストT = New NnsTextBox.NnsTextBox()
        Me.txt抽出リストF = New NnsTextBox.NnsTextBox()
        Me.txt商圏T = New NnsTextBox.NnsTextBox()
        Me.txt商圏F = New NnsTextBox.NnsTextBox()
        Me.txt担当者T = New NnsTextBox.NnsTextBox()
        Me.txt担当者F = New NnsTextBox.NnsTextBox()
        Me.txt加入店舗T = New NnsTextBox.NnsTextBox()
        Me.txt加入店舗F = New NnsTextBox.NnsTextBox()
        Me.lbl期間買上額 = New System.Windows.Forms.Label()
        Me.lbl最終来店日 = New System.Windows.Forms.Label()
        Me.lbl集計期間 = New System.Windows.Forms.Label()
        Me.lblランク = New System.Windows.Forms.Label()
        Me.lbl地区 = New System.Windows.Forms.Label()
        Me.lbl職業 = New System.Windows.Forms.Label()
        Me.lbl結婚 = New System.Windows.Forms.Label()
        Me.lbl性別 = New System.Windows.Forms.Label()
        Me.lbl入会日付 = New System.Windows.Forms.Label()
        Me.lbl自由区分6 = New System.Windows.Forms.Label()
        Me.lbl自由区分5 = New System.Windows.Forms.Label()
        Me.lbl自由区分4 = New System.Windows.Forms.Label()
        Me.lbl自由区分3 = New System.Windows.Forms.Label()
        Me.lbl自由区分2 = New System.Windows.Forms.Label()
        Me.lbl自由区分1 = New System.Windows.Forms.Label()
        Me.lbl誕生月 = New System.Windows.Forms.Label()
        Me.lbl抽出リスト = New System.Windows.Forms.Label()
        Me.lbl商圏 = New System.Windows.Forms.Label()
        Me.lbl担当者 = New System.Windows.Forms.Label()
        Me.lbl加入店舗 = New System.Windows.Forms.Label()
        Me.lbl加入店舗F = New System.Windows.Forms.Label()
        Me.lbl加入店舗T = New System.Windows.Forms.Label()
        Me.lbl担当者F = New System.Windows.Forms.Label()
        Me.lbl担当者T = New System.Windows.Forms.Label()
        Me.lbl地区F = New System.Windows.Forms.Label()
        Me.lbl地区T = New System.Windows.Forms.Label()
        Me.lblランクF = New System.Windows.Forms.Label()
        Me.lblランクT = New System.Windows.Forms.Label()
        Me.lbl商圏F = New System.Windows.Forms.Label()
        Me.lbl商圏T = New System.Windows.Forms.Label()
        Me.lbl抽出リストF = New System.Windows.Forms.Label()
        Me.lbl抽出リストT = New System.Windows.Forms.Label()
        Me.lbl自由区分1F = New System.Windows.Forms.Label()
        Me.lbl自由区分1T = New System.Windows.Forms.Label()
        Me.lbl自由区分2F = New System.Windows.Forms.Label()
        Me.lbl自由区分2T = New System.Windows.Forms.Label()
        Me.lbl自由区分3F = New System.Windows.Forms.Label()
        Me.lbl自由区分3T = New System.Windows.Forms.Label()
        Me.lbl自由区分4F = New System.Windows.Forms.Label()
        Me.lbl自由区分4T = New System.Windows.Forms.Label()
        Me.lbl自由区分5F = New System.Windows.Forms.Label()
        Me.lbl自由区分5T = New System.Windows.Forms.Label()
        Me.lbl自由区分6F = New System.Windows.Forms.Label()
        Me.lbl自由区分6T = New System.Windows.Forms.Label()
        Me.lbl職業F = New System.Windows.Forms.Label()
        Me.lbl職業T = New System.Windows.Forms.Label()
        Me.lbl売上日付から = New System.Windows.Forms.Label()
        Me.cbo売上日付T = New System.Windows.Forms.ComboBox()
        Me.cbo売上日付F = New System.Windows.Forms.ComboBox()
        Me.txt売上日付T = New NnsTextBox.NnsTextBox()
        Me.txt売上日付F = New NnsTextBox.NnsTextBox()
        Me.lbl売上日付 = New System.Windows.Forms.Label()
        Me.lbl売上店舗から = New System.Windows.Forms.Label()
        Me.cbo売上店舗T = New System.Windows.Forms.ComboBox()
        Me.cbo売上店舗F = New System.Windows.Forms.ComboBox()
        Me.txt売上店舗T = New NnsTextBox.NnsTextBox()
        Me.txt売上店舗F = New NnsTextBox.NnsTextBox()
        Me.lbl売上店舗 = New System.Windows.Forms.Label()
        Me.lbl売上店舗F = New System.Windows.Forms.Label()
        Me.lbl売上店舗T = New System.Windows.Forms.Label()
        Me.lbl売上部門から = New System.Windows.Forms.Label()
        Me.cbo売上部門T = New System.Windows.Forms.ComboBox()
        Me.cbo売上部門F = New System.Windows.Forms.ComboBox()
        Me.txt売上部門T = New NnsTextBox.NnsTextBox()
        Me.txt売上部門F = New NnsTextBox.NnsTextBox()
        Me.lbl売上部門 = New System.Windows.Forms.Label()
        Me.lbl売上部門F = New System.Windows.Forms.Label()
        Me.lbl売上部門T = New System.Windows.Forms.Label()
        Me.lbl売上金額から = New System.Windows.Forms.Label()
        Me.txt売上金額T = New NnsTextBox.NnsTextBox()
        Me.txt売上金額F = New NnsTextBox.NnsTextBox()
        Me.lbl売上金額 = New System.Windows.Forms.Label()
        Me.lbl売上商品から = New System.Windows.Forms.Label()
        Me.cbo売上商品T = New System.Windows.Forms.ComboBox()
        Me.cbo売上商品F = New System.Windows.Forms.ComboBox()
        Me.txt売上商品T = New NnsTextBox.NnsTextBox()
        Me.txt売上商品F = New NnsTextBox.NnsTextBox()
        Me.lbl売上商品 = New System.Windows.Forms.Label()
        Me.lbl売上商品F = New System.Windows.Forms.Label()
        Me.lbl売上商品T = New System.Windows.Forms.Label()
        Me.lblポイントから = New System.Windows.Forms.Label()
        Me.txtポイントT = New NnsTextBox.NnsTextBox()
        Me.txtポイントF = New NnsTextBox.NnsTextBox()
        Me.lblポイント = New System.Windows.Forms.Label()
        Me.lbl有効日付から = New System.Windows.Forms.Label()
        Me.cbo有効日付T = New System.Windows.Forms.ComboBox()
        Me.cbo有効日付F = New System.Windows.Forms.ComboBox()
        Me.txt有効日付T = New NnsTextBox.NnsTextBox()
        Me.txt有効日付F = New NnsTextBox.NnsTextBox()
        Me.lbl有効日付 = New System.Windows.Forms.Label()
        Me.lbl売上回数から = New System.Windows.Forms.Label()
        Me.txt売上回数T = New NnsTextBox.NnsTextBox()
        Me.txt売上回数F = New NnsTextBox.NnsTextBox()
        Me.lbl売上回数 = New System.Windows.Forms.Label()
        Me.btn売上部門 = New System.Windows.Forms.Button()
        Me.lbl顧客から = New System.Windows.Forms.Label()
        Me.txt顧客T = New NnsTextBox.NnsTextBox()
        Me.txt顧客F = New NnsTextBox.NnsTextBox()
        Me.lbl顧客 = New System.Windows.Forms.Label()
        Me.txt売上品番T = New NnsTextBox.NnsTextBox()
        Me.txt売上品番F = New NnsTextBox.NnsTextBox()
        Me.lbl売上品番から = New System.Windows.Forms.Label()
        Me.lbl売上品番 = New System.Windows.Forms.Label()
        Me.lbl売上品番F = New System.Windows.Forms.Label()
        Me.lbl売上品番T = New System.Windows.Forms.Label()
        Me.lbl発行店舗名 = New System.Windows.Forms.Label()
        Me.txt発行店舗 = New NnsTextBox.NnsTextBox()
        Me.cbo発行店舗 = New System.Windows.Forms.ComboBox()
        Me.lbl発行店舗 = New System.Windows.Forms.Label()
        Me.txt売上メーカーT = New NnsTextBox.NnsTextBox()
        Me.txt売上メーカーF = New NnsTextBox.NnsTextBox()
        Me.btn売上メーカー = New System.Windows.Forms.Button()
        Me.lbl売上メーカーから = New System.Windows.Forms.Label()
        Me.cbo売上メーカーT = New System.Windows.Forms.ComboBox()
        Me.Tab選択.SuspendLayout()
        Me.Tab顧客選択.SuspendLayout()
        Me.Tab売上選択.SuspendLayout()
        Me.gbx対象範囲.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbo売上メーカーF
        '
        Me.cbo売上メーカーF.Name = "cbo売上メーカーF"
        Me.cbo売上メーカーF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上メーカーF.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上メーカーF.Tag = "67"
        Me.cbo売上メーカーF.Visible = False
        '
        'lbl売上メーカー
        '
        Me.lbl売上メーカー.Name = "lbl売上メーカー"
        Me.lbl売上メーカー.Size = New System.Drawing.Size(150, 19)
        Me.lbl売上メーカー.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上メーカー.Visible = False
        '
        'lbl売上メーカーF
        '
        Me.lbl売上メーカーF.Name = "lbl売上メーカーF"
        Me.lbl売上メーカーF.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上メーカーF.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上メーカーF.Visible = False
        '
        'lbl売上メーカーT
        '
        Me.lbl売上メーカーT.Name = "lbl売上メーカーT"
        Me.lbl売上メーカーT.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上メーカーT.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上メーカーT.Visible = False
        '
        'btn売上店舗
        '
        Me.btn売上店舗.Name = "btn売上店舗"
        Me.btn売上店舗.Size = New System.Drawing.Size(150, 26)
        Me.btn売上店舗.Visible = False
        '
        'lbl売上PSから
        '
        Me.lbl売上PSから.Name = "lbl売上PSから"
        Me.lbl売上PSから.Size = New System.Drawing.Size(20, 19)
        Me.lbl売上PSから.Text = "～"
        Me.lbl売上PSから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上PSから.Visible = False
        '
        'txt売上PST
        '
        Me.txt売上PST.Name = "txt売上PST"
        Me.txt売上PST.Size = New System.Drawing.Size(123, 19)
        Me.txt売上PST.Tag = "70"
        Me.txt売上PST.Visible = False
        '
        'txt売上PSF
        '
        Me.txt売上PSF.Name = "txt売上PSF"
        Me.txt売上PSF.Size = New System.Drawing.Size(123, 19)
        Me.txt売上PSF.Tag = "69"
        Me.txt売上PSF.Visible = False
        '
        'lbl売上PS
        '
        Me.lbl売上PS.Name = "lbl売上PS"
        Me.lbl売上PS.Size = New System.Drawing.Size(150, 19)
        Me.lbl売上PS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上PS.Visible = False
        '
        'lbl売上属性から
        '
        Me.lbl売上属性から.Name = "lbl売上属性から"
        Me.lbl売上属性から.Size = New System.Drawing.Size(20, 19)
        Me.lbl売上属性から.Text = "～"
        Me.lbl売上属性から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上属性から.Visible = False
        '
        'txt売上属性T
        '
        Me.txt売上属性T.Name = "txt売上属性T"
        Me.txt売上属性T.Size = New System.Drawing.Size(123, 19)
        Me.txt売上属性T.Tag = "72"
        Me.txt売上属性T.Visible = False
        '
        'txt売上属性F
        '
        Me.txt売上属性F.Name = "txt売上属性F"
        Me.txt売上属性F.Size = New System.Drawing.Size(123, 19)
        Me.txt売上属性F.Tag = "71"
        Me.txt売上属性F.Visible = False
        '
        'lbl売上属性
        '
        Me.lbl売上属性.Name = "lbl売上属性"
        Me.lbl売上属性.Size = New System.Drawing.Size(150, 19)
        Me.lbl売上属性.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上属性.Visible = False
        '
        'txt売上ゾーンT
        '
        Me.txt売上ゾーンT.Name = "txt売上ゾーンT"
        Me.txt売上ゾーンT.Size = New System.Drawing.Size(123, 19)
        Me.txt売上ゾーンT.Tag = "74"
        Me.txt売上ゾーンT.Visible = False
        '
        'txt売上ゾーンF
        '
        Me.txt売上ゾーンF.Name = "txt売上ゾーンF"
        Me.txt売上ゾーンF.Size = New System.Drawing.Size(123, 19)
        Me.txt売上ゾーンF.Tag = "73"
        Me.txt売上ゾーンF.Visible = False
        '
        'lbl売上ゾーンから
        '
        Me.lbl売上ゾーンから.Name = "lbl売上ゾーンから"
        Me.lbl売上ゾーンから.Size = New System.Drawing.Size(20, 19)
        Me.lbl売上ゾーンから.Text = "～"
        Me.lbl売上ゾーンから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上ゾーンから.Visible = False
        '
        'cbo売上ゾーンT
        '
        Me.cbo売上ゾーンT.Name = "cbo売上ゾーンT"
        Me.cbo売上ゾーンT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上ゾーンT.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上ゾーンT.Tag = "74"
        Me.cbo売上ゾーンT.Visible = False
        '
        'cbo売上ゾーンF
        '
        Me.cbo売上ゾーンF.Name = "cbo売上ゾーンF"
        Me.cbo売上ゾーンF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上ゾーンF.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上ゾーンF.Tag = "73"
        Me.cbo売上ゾーンF.Visible = False
        '
        'lbl売上ゾーン
        '
        Me.lbl売上ゾーン.Name = "lbl売上ゾーン"
        Me.lbl売上ゾーン.Size = New System.Drawing.Size(150, 19)
        Me.lbl売上ゾーン.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上ゾーン.Visible = False
        '
        'lbl売上ゾーンF
        '
        Me.lbl売上ゾーンF.Name = "lbl売上ゾーンF"
        Me.lbl売上ゾーンF.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上ゾーンF.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上ゾーンF.Visible = False
        '
        'lbl売上ゾーンT
        '
        Me.lbl売上ゾーンT.Name = "lbl売上ゾーンT"
        Me.lbl売上ゾーンT.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上ゾーンT.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上ゾーンT.Visible = False
        '
        'lbl郵便番号
        '
        Me.lbl郵便番号.Name = "lbl郵便番号"
        Me.lbl郵便番号.Size = New System.Drawing.Size(150, 19)
        Me.lbl郵便番号.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl郵便番号.Visible = False
        '
        'lblDM発行
        '
        Me.lblDM発行.Name = "lblDM発行"
        Me.lblDM発行.Size = New System.Drawing.Size(150, 19)
        Me.lblDM発行.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDM発行.Visible = False
        '
        'txt郵便番号F
        '
        Me.txt郵便番号F.Name = "txt郵便番号F"
        Me.txt郵便番号F.Size = New System.Drawing.Size(123, 19)
        Me.txt郵便番号F.Tag = "1"
        Me.txt郵便番号F.Visible = False
        '
        'txt郵便番号T
        '
        Me.txt郵便番号T.Name = "txt郵便番号T"
        Me.txt郵便番号T.Size = New System.Drawing.Size(123, 19)
        Me.txt郵便番号T.Tag = "2"
        Me.txt郵便番号T.Visible = False
        '
        'cbo郵便番号F
        '
        Me.cbo郵便番号F.Name = "cbo郵便番号F"
        Me.cbo郵便番号F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo郵便番号F.Size = New System.Drawing.Size(20, 20)
        Me.cbo郵便番号F.Tag = "1"
        Me.cbo郵便番号F.Visible = False
        '
        'lbl郵便番号から
        '
        Me.lbl郵便番号から.Name = "lbl郵便番号から"
        Me.lbl郵便番号から.Size = New System.Drawing.Size(20, 19)
        Me.lbl郵便番号から.Text = "～"
        Me.lbl郵便番号から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl郵便番号から.Visible = False
        '
        'cbo郵便番号T
        '
        Me.cbo郵便番号T.Name = "cbo郵便番号T"
        Me.cbo郵便番号T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo郵便番号T.Size = New System.Drawing.Size(20, 20)
        Me.cbo郵便番号T.Tag = "2"
        Me.cbo郵便番号T.Visible = False
        '
        'txtDM発行F
        '
        Me.txtDM発行F.Name = "txtDM発行F"
        Me.txtDM発行F.Size = New System.Drawing.Size(123, 19)
        Me.txtDM発行F.Tag = "23"
        Me.txtDM発行F.Visible = False
        '
        'txtDM発行T
        '
        Me.txtDM発行T.Name = "txtDM発行T"
        Me.txtDM発行T.Size = New System.Drawing.Size(123, 19)
        Me.txtDM発行T.Tag = "24"
        Me.txtDM発行T.Visible = False
        '
        'lblDM発行から
        '
        Me.lblDM発行から.Name = "lblDM発行から"
        Me.lblDM発行から.Size = New System.Drawing.Size(20, 19)
        Me.lblDM発行から.Text = "～"
        Me.lblDM発行から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDM発行から.Visible = False
        '
        'lblDM発行Note
        '
        Me.lblDM発行Note.Name = "lblDM発行Note"
        Me.lblDM発行Note.Size = New System.Drawing.Size(440, 19)
        Me.lblDM発行Note.Visible = False
        '
        'lbl郵便番号F
        '
        Me.lbl郵便番号F.Name = "lbl郵便番号F"
        Me.lbl郵便番号F.Size = New System.Drawing.Size(165, 19)
        Me.lbl郵便番号F.ForeColor = System.Drawing.Color.Blue
        Me.lbl郵便番号F.Visible = False
        '
        'lbl郵便番号T
        '
        Me.lbl郵便番号T.Name = "lbl郵便番号T"
        Me.lbl郵便番号T.Size = New System.Drawing.Size(165, 19)
        Me.lbl郵便番号T.ForeColor = System.Drawing.Color.Blue
        Me.lbl郵便番号T.Visible = False
        '
        'lbl結婚Note
        '
        Me.lbl結婚Note.Name = "lbl結婚Note"
        Me.lbl結婚Note.Size = New System.Drawing.Size(440, 19)
        Me.lbl結婚Note.Visible = False
        '
        'lbl性別Note
        '
        Me.lbl性別Note.Name = "lbl性別Note"
        Me.lbl性別Note.Size = New System.Drawing.Size(440, 19)
        Me.lbl性別Note.Visible = False
        '
        'lbl期間買上額から
        '
        Me.lbl期間買上額から.Name = "lbl期間買上額から"
        Me.lbl期間買上額から.Size = New System.Drawing.Size(20, 19)
        Me.lbl期間買上額から.Text = "～"
        Me.lbl期間買上額から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl期間買上額から.Visible = False
        '
        'lbl最終来店日から
        '
        Me.lbl最終来店日から.Name = "lbl最終来店日から"
        Me.lbl最終来店日から.Size = New System.Drawing.Size(20, 19)
        Me.lbl最終来店日から.Text = "～"
        Me.lbl最終来店日から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl最終来店日から.Visible = False
        '
        'lbl集計期間から
        '
        Me.lbl集計期間から.Name = "lbl集計期間から"
        Me.lbl集計期間から.Size = New System.Drawing.Size(20, 19)
        Me.lbl集計期間から.Text = "～"
        Me.lbl集計期間から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl集計期間から.Visible = False
        '
        'lblランクから
        '
        Me.lblランクから.Name = "lblランクから"
        Me.lblランクから.Size = New System.Drawing.Size(20, 19)
        Me.lblランクから.Text = "～"
        Me.lblランクから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblランクから.Visible = False
        '
        'lbl地区から
        '
        Me.lbl地区から.Name = "lbl地区から"
        Me.lbl地区から.Size = New System.Drawing.Size(20, 19)
        Me.lbl地区から.Text = "～"
        Me.lbl地区から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl地区から.Visible = False
        '
        'lbl職業から
        '
        Me.lbl職業から.Name = "lbl職業から"
        Me.lbl職業から.Size = New System.Drawing.Size(20, 19)
        Me.lbl職業から.Text = "～"
        Me.lbl職業から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl職業から.Visible = False
        '
        'lbl結婚から
        '
        Me.lbl結婚から.Name = "lbl結婚から"
        Me.lbl結婚から.Size = New System.Drawing.Size(20, 19)
        Me.lbl結婚から.Text = "～"
        Me.lbl結婚から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl結婚から.Visible = False
        '
        'lbl性別から
        '
        Me.lbl性別から.Name = "lbl性別から"
        Me.lbl性別から.Size = New System.Drawing.Size(20, 19)
        Me.lbl性別から.Text = "～"
        Me.lbl性別から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl性別から.Visible = False
        '
        'lbl入会日付から
        '
        Me.lbl入会日付から.Name = "lbl入会日付から"
        Me.lbl入会日付から.Size = New System.Drawing.Size(20, 19)
        Me.lbl入会日付から.Text = "～"
        Me.lbl入会日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl入会日付から.Visible = False
        '
        'lbl自由区分6から
        '
        Me.lbl自由区分6から.Name = "lbl自由区分6から"
        Me.lbl自由区分6から.Size = New System.Drawing.Size(20, 19)
        Me.lbl自由区分6から.Text = "～"
        Me.lbl自由区分6から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl自由区分6から.Visible = False
        '
        'lbl自由区分5から
        '
        Me.lbl自由区分5から.Name = "lbl自由区分5から"
        Me.lbl自由区分5から.Size = New System.Drawing.Size(20, 19)
        Me.lbl自由区分5から.Text = "～"
        Me.lbl自由区分5から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl自由区分5から.Visible = False
        '
        'lbl自由区分4から
        '
        Me.lbl自由区分4から.Name = "lbl自由区分4から"
        Me.lbl自由区分4から.Size = New System.Drawing.Size(20, 19)
        Me.lbl自由区分4から.Text = "～"
        Me.lbl自由区分4から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl自由区分4から.Visible = False
        '
        'lbl自由区分3から
        '
        Me.lbl自由区分3から.Name = "lbl自由区分3から"
        Me.lbl自由区分3から.Size = New System.Drawing.Size(20, 19)
        Me.lbl自由区分3から.Text = "～"
        Me.lbl自由区分3から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl自由区分3から.Visible = False
        '
        'lbl自由区分2から
        '
        Me.lbl自由区分2から.Name = "lbl自由区分2から"
        Me.lbl自由区分2から.Size = New System.Drawing.Size(20, 19)
        Me.lbl自由区分2から.Text = "～"
        Me.lbl自由区分2から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl自由区分2から.Visible = False
        '
        'lbl自由区分1から
        '
        Me.lbl自由区分1から.Name = "lbl自由区分1から"
        Me.lbl自由区分1から.Size = New System.Drawing.Size(20, 19)
        Me.lbl自由区分1から.Text = "～"
        Me.lbl自由区分1から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl自由区分1から.Visible = False
        '
        'lbl誕生月から
        '
        Me.lbl誕生月から.Name = "lbl誕生月から"
        Me.lbl誕生月から.Size = New System.Drawing.Size(20, 19)
        Me.lbl誕生月から.Text = "～"
        Me.lbl誕生月から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl誕生月から.Visible = False
        '
        'lbl抽出リストから
        '
        Me.lbl抽出リストから.Name = "lbl抽出リストから"
        Me.lbl抽出リストから.Size = New System.Drawing.Size(20, 19)
        Me.lbl抽出リストから.Text = "～"
        Me.lbl抽出リストから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl抽出リストから.Visible = False
        '
        'lbl商圏から
        '
        Me.lbl商圏から.Name = "lbl商圏から"
        Me.lbl商圏から.Size = New System.Drawing.Size(20, 19)
        Me.lbl商圏から.Text = "～"
        Me.lbl商圏から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl商圏から.Visible = False
        '
        'lbl担当者から
        '
        Me.lbl担当者から.Name = "lbl担当者から"
        Me.lbl担当者から.Size = New System.Drawing.Size(20, 19)
        Me.lbl担当者から.Text = "～"
        Me.lbl担当者から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl担当者から.Visible = False
        '
        'lbl加入店舗から
        '
        Me.lbl加入店舗から.Name = "lbl加入店舗から"
        Me.lbl加入店舗から.Size = New System.Drawing.Size(20, 19)
        Me.lbl加入店舗から.Text = "～"
        Me.lbl加入店舗から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl加入店舗から.Visible = False
        '
        'cbo最終来店日T
        '
        Me.cbo最終来店日T.Name = "cbo最終来店日T"
        Me.cbo最終来店日T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo最終来店日T.Size = New System.Drawing.Size(20, 20)
        Me.cbo最終来店日T.Tag = "30"
        Me.cbo最終来店日T.Visible = False
        '
        'cbo最終来店日F
        '
        Me.cbo最終来店日F.Name = "cbo最終来店日F"
        Me.cbo最終来店日F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo最終来店日F.Size = New System.Drawing.Size(20, 20)
        Me.cbo最終来店日F.Tag = "29"
        Me.cbo最終来店日F.Visible = False
        '
        'cbo集計期間T
        '
        Me.cbo集計期間T.Name = "cbo集計期間T"
        Me.cbo集計期間T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo集計期間T.Size = New System.Drawing.Size(20, 20)
        Me.cbo集計期間T.Tag = "28"
        Me.cbo集計期間T.Visible = False
        '
        'cbo集計期間F
        '
        Me.cbo集計期間F.Name = "cbo集計期間F"
        Me.cbo集計期間F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo集計期間F.Size = New System.Drawing.Size(20, 20)
        Me.cbo集計期間F.Tag = "27"
        Me.cbo集計期間F.Visible = False
        '
        'cboランクT
        '
        Me.cboランクT.Name = "cboランクT"
        Me.cboランクT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboランクT.Size = New System.Drawing.Size(20, 20)
        Me.cboランクT.Tag = "10"
        Me.cboランクT.Visible = False
        '
        'cboランクF
        '
        Me.cboランクF.Name = "cboランクF"
        Me.cboランクF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboランクF.Size = New System.Drawing.Size(20, 20)
        Me.cboランクF.Tag = "9"
        Me.cboランクF.Visible = False
        '
        'cbo地区T
        '
        Me.cbo地区T.Name = "cbo地区T"
        Me.cbo地区T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo地区T.Size = New System.Drawing.Size(20, 20)
        Me.cbo地区T.Tag = "8"
        Me.cbo地区T.Visible = False
        '
        'cbo地区F
        '
        Me.cbo地区F.Name = "cbo地区F"
        Me.cbo地区F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo地区F.Size = New System.Drawing.Size(20, 20)
        Me.cbo地区F.Tag = "7"
        Me.cbo地区F.Visible = False
        '
        'cbo職業T
        '
        Me.cbo職業T.Name = "cbo職業T"
        Me.cbo職業T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo職業T.Size = New System.Drawing.Size(20, 20)
        Me.cbo職業T.Tag = "22"
        Me.cbo職業T.Visible = False
        '
        'cbo職業F
        '
        Me.cbo職業F.Name = "cbo職業F"
        Me.cbo職業F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo職業F.Size = New System.Drawing.Size(20, 20)
        Me.cbo職業F.Tag = "21"
        Me.cbo職業F.Visible = False
        '
        'cbo入会日付T
        '
        Me.cbo入会日付T.Name = "cbo入会日付T"
        Me.cbo入会日付T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo入会日付T.Size = New System.Drawing.Size(20, 20)
        Me.cbo入会日付T.Tag = "26"
        Me.cbo入会日付T.Visible = False
        '
        'cbo入会日付F
        '
        Me.cbo入会日付F.Name = "cbo入会日付F"
        Me.cbo入会日付F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo入会日付F.Size = New System.Drawing.Size(20, 20)
        Me.cbo入会日付F.Tag = "25"
        Me.cbo入会日付F.Visible = False
        '
        'cbo自由区分6T
        '
        Me.cbo自由区分6T.Name = "cbo自由区分6T"
        Me.cbo自由区分6T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分6T.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分6T.Tag = "44"
        Me.cbo自由区分6T.Visible = False
        '
        'cbo自由区分6F
        '
        Me.cbo自由区分6F.Name = "cbo自由区分6F"
        Me.cbo自由区分6F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分6F.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分6F.Tag = "43"
        Me.cbo自由区分6F.Visible = False
        '
        'cbo自由区分5T
        '
        Me.cbo自由区分5T.Name = "cbo自由区分5T"
        Me.cbo自由区分5T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分5T.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分5T.Tag = "42"
        Me.cbo自由区分5T.Visible = False
        '
        'cbo自由区分5F
        '
        Me.cbo自由区分5F.Name = "cbo自由区分5F"
        Me.cbo自由区分5F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分5F.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分5F.Tag = "41"
        Me.cbo自由区分5F.Visible = False
        '
        'cbo自由区分4T
        '
        Me.cbo自由区分4T.Name = "cbo自由区分4T"
        Me.cbo自由区分4T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分4T.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分4T.Tag = "40"
        Me.cbo自由区分4T.Visible = False
        '
        'cbo自由区分4F
        '
        Me.cbo自由区分4F.Name = "cbo自由区分4F"
        Me.cbo自由区分4F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分4F.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分4F.Tag = "39"
        Me.cbo自由区分4F.Visible = False
        '
        'cbo自由区分3T
        '
        Me.cbo自由区分3T.Name = "cbo自由区分3T"
        Me.cbo自由区分3T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分3T.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分3T.Tag = "38"
        Me.cbo自由区分3T.Visible = False
        '
        'cbo自由区分3F
        '
        Me.cbo自由区分3F.Name = "cbo自由区分3F"
        Me.cbo自由区分3F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分3F.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分3F.Tag = "37"
        Me.cbo自由区分3F.Visible = False
        '
        'cbo自由区分2T
        '
        Me.cbo自由区分2T.Name = "cbo自由区分2T"
        Me.cbo自由区分2T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分2T.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分2T.Tag = "36"
        Me.cbo自由区分2T.Visible = False
        '
        'cbo自由区分2F
        '
        Me.cbo自由区分2F.Name = "cbo自由区分2F"
        Me.cbo自由区分2F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分2F.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分2F.Tag = "35"
        Me.cbo自由区分2F.Visible = False
        '
        'cbo自由区分1T
        '
        Me.cbo自由区分1T.Name = "cbo自由区分1T"
        Me.cbo自由区分1T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分1T.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分1T.Tag = "34"
        Me.cbo自由区分1T.Visible = False
        '
        'cbo自由区分1F
        '
        Me.cbo自由区分1F.Name = "cbo自由区分1F"
        Me.cbo自由区分1F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo自由区分1F.Size = New System.Drawing.Size(20, 20)
        Me.cbo自由区分1F.Tag = "33"
        Me.cbo自由区分1F.Visible = False
        '
        'cbo抽出リストT
        '
        Me.cbo抽出リストT.Name = "cbo抽出リストT"
        Me.cbo抽出リストT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo抽出リストT.Size = New System.Drawing.Size(20, 20)
        Me.cbo抽出リストT.Tag = "14"
        Me.cbo抽出リストT.Visible = False
        '
        'cbo抽出リストF
        '
        Me.cbo抽出リストF.Name = "cbo抽出リストF"
        Me.cbo抽出リストF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo抽出リストF.Size = New System.Drawing.Size(20, 20)
        Me.cbo抽出リストF.Tag = "13"
        Me.cbo抽出リストF.Visible = False
        '
        'cbo商圏T
        '
        Me.cbo商圏T.Name = "cbo商圏T"
        Me.cbo商圏T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo商圏T.Size = New System.Drawing.Size(20, 20)
        Me.cbo商圏T.Tag = "12"
        Me.cbo商圏T.Visible = False
        '
        'cbo商圏F
        '
        Me.cbo商圏F.Name = "cbo商圏F"
        Me.cbo商圏F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo商圏F.Size = New System.Drawing.Size(20, 20)
        Me.cbo商圏F.Tag = "11"
        Me.cbo商圏F.Visible = False
        '
        'cbo担当者T
        '
        Me.cbo担当者T.Name = "cbo担当者T"
        Me.cbo担当者T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo担当者T.Size = New System.Drawing.Size(20, 20)
        Me.cbo担当者T.Tag = "6"
        Me.cbo担当者T.Visible = False
        '
        'cbo担当者F
        '
        Me.cbo担当者F.Name = "cbo担当者F"
        Me.cbo担当者F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo担当者F.Size = New System.Drawing.Size(20, 20)
        Me.cbo担当者F.Tag = "5"
        Me.cbo担当者F.Visible = False
        '
        'cbo加入店舗T
        '
        Me.cbo加入店舗T.Name = "cbo加入店舗T"
        Me.cbo加入店舗T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo加入店舗T.Size = New System.Drawing.Size(20, 20)
        Me.cbo加入店舗T.Tag = "4"
        Me.cbo加入店舗T.Visible = False
        '
        'cbo加入店舗F
        '
        Me.cbo加入店舗F.Name = "cbo加入店舗F"
        Me.cbo加入店舗F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo加入店舗F.Size = New System.Drawing.Size(20, 20)
        Me.cbo加入店舗F.Tag = "3"
        Me.cbo加入店舗F.Visible = False
        '
        'txt期間買上額T
        '
        Me.txt期間買上額T.Name = "txt期間買上額T"
        Me.txt期間買上額T.Size = New System.Drawing.Size(123, 19)
        Me.txt期間買上額T.Tag = "32"
        Me.txt期間買上額T.Visible = False
        '
        'txt期間買上額F
        '
        Me.txt期間買上額F.Name = "txt期間買上額F"
        Me.txt期間買上額F.Size = New System.Drawing.Size(123, 19)
        Me.txt期間買上額F.Tag = "31"
        Me.txt期間買上額F.Visible = False
        '
        'txt最終来店日T
        '
        Me.txt最終来店日T.Name = "txt最終来店日T"
        Me.txt最終来店日T.Size = New System.Drawing.Size(123, 19)
        Me.txt最終来店日T.Tag = "30"
        Me.txt最終来店日T.Visible = False
        '
        'txt最終来店日F
        '
        Me.txt最終来店日F.Name = "txt最終来店日F"
        Me.txt最終来店日F.Size = New System.Drawing.Size(123, 19)
        Me.txt最終来店日F.Tag = "29"
        Me.txt最終来店日F.Visible = False
        '
        'txt集計期間T
        '
        Me.txt集計期間T.Name = "txt集計期間T"
        Me.txt集計期間T.Size = New System.Drawing.Size(123, 19)
        Me.txt集計期間T.Tag = "28"
        Me.txt集計期間T.Visible = False
        '
        'txt集計期間F
        '
        Me.txt集計期間F.Name = "txt集計期間F"
        Me.txt集計期間F.Size = New System.Drawing.Size(123, 19)
        Me.txt集計期間F.Tag = "27"
        Me.txt集計期間F.Visible = False
        '
        'txt結婚T
        '
        Me.txt結婚T.Name = "txt結婚T"
        Me.txt結婚T.Size = New System.Drawing.Size(123, 19)
        Me.txt結婚T.Tag = "20"
        Me.txt結婚T.Visible = False
        '
        'txtランクT
        '
        Me.txtランクT.Name = "txtランクT"
        Me.txtランクT.Size = New System.Drawing.Size(123, 19)
        Me.txtランクT.Tag = "10"
        Me.txtランクT.Visible = False
        '
        'txtランクF
        '
        Me.txtランクF.Name = "txtランクF"
        Me.txtランクF.Size = New System.Drawing.Size(123, 19)
        Me.txtランクF.Tag = "9"
        Me.txtランクF.Visible = False
        '
        'txt地区T
        '
        Me.txt地区T.Name = "txt地区T"
        Me.txt地区T.Size = New System.Drawing.Size(123, 19)
        Me.txt地区T.Tag = "8"
        Me.txt地区T.Visible = False
        '
        'txt地区F
        '
        Me.txt地区F.Name = "txt地区F"
        Me.txt地区F.Size = New System.Drawing.Size(123, 19)
        Me.txt地区F.Tag = "7"
        Me.txt地区F.Visible = False
        '
        'txt職業T
        '
        Me.txt職業T.Name = "txt職業T"
        Me.txt職業T.Size = New System.Drawing.Size(123, 19)
        Me.txt職業T.Tag = "22"
        Me.txt職業T.Visible = False
        '
        'txt職業F
        '
        Me.txt職業F.Name = "txt職業F"
        Me.txt職業F.Size = New System.Drawing.Size(123, 19)
        Me.txt職業F.Tag = "21"
        Me.txt職業F.Visible = False
        '
        'txt結婚F
        '
        Me.txt結婚F.Name = "txt結婚F"
        Me.txt結婚F.Size = New System.Drawing.Size(123, 19)
        Me.txt結婚F.Tag = "19"
        Me.txt結婚F.Visible = False
        '
        'txt性別T
        '
        Me.txt性別T.Name = "txt性別T"
        Me.txt性別T.Size = New System.Drawing.Size(123, 19)
        Me.txt性別T.Tag = "18"
        Me.txt性別T.Visible = False
        '
        'txt性別F
        '
        Me.txt性別F.Name = "txt性別F"
        Me.txt性別F.Size = New System.Drawing.Size(123, 19)
        Me.txt性別F.Tag = "17"
        Me.txt性別F.Visible = False
        '
        'txt入会日付T
        '
        Me.txt入会日付T.Name = "txt入会日付T"
        Me.txt入会日付T.Size = New System.Drawing.Size(123, 19)
        Me.txt入会日付T.Tag = "26"
        Me.txt入会日付T.Visible = False
        '
        'txt入会日付F
        '
        Me.txt入会日付F.Name = "txt入会日付F"
        Me.txt入会日付F.Size = New System.Drawing.Size(123, 19)
        Me.txt入会日付F.Tag = "25"
        Me.txt入会日付F.Visible = False
        '
        'txt自由区分6T
        '
        Me.txt自由区分6T.Name = "txt自由区分6T"
        Me.txt自由区分6T.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分6T.Tag = "44"
        Me.txt自由区分6T.Visible = False
        '
        'txt自由区分6F
        '
        Me.txt自由区分6F.Name = "txt自由区分6F"
        Me.txt自由区分6F.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分6F.Tag = "43"
        Me.txt自由区分6F.Visible = False
        '
        'txt自由区分5T
        '
        Me.txt自由区分5T.Name = "txt自由区分5T"
        Me.txt自由区分5T.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分5T.Tag = "42"
        Me.txt自由区分5T.Visible = False
        '
        'txt自由区分5F
        '
        Me.txt自由区分5F.Name = "txt自由区分5F"
        Me.txt自由区分5F.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分5F.Tag = "41"
        Me.txt自由区分5F.Visible = False
        '
        'txt自由区分4T
        '
        Me.txt自由区分4T.Name = "txt自由区分4T"
        Me.txt自由区分4T.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分4T.Tag = "40"
        Me.txt自由区分4T.Visible = False
        '
        'txt自由区分4F
        '
        Me.txt自由区分4F.Name = "txt自由区分4F"
        Me.txt自由区分4F.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分4F.Tag = "39"
        Me.txt自由区分4F.Visible = False
        '
        'txt自由区分3T
        '
        Me.txt自由区分3T.Name = "txt自由区分3T"
        Me.txt自由区分3T.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分3T.Tag = "38"
        Me.txt自由区分3T.Visible = False
        '
        'txt自由区分3F
        '
        Me.txt自由区分3F.Name = "txt自由区分3F"
        Me.txt自由区分3F.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分3F.Tag = "37"
        Me.txt自由区分3F.Visible = False
        '
        'txt自由区分2T
        '
        Me.txt自由区分2T.Name = "txt自由区分2T"
        Me.txt自由区分2T.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分2T.Tag = "36"
        Me.txt自由区分2T.Visible = False
        '
        'txt自由区分2F
        '
        Me.txt自由区分2F.Name = "txt自由区分2F"
        Me.txt自由区分2F.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分2F.Tag = "35"
        Me.txt自由区分2F.Visible = False
        '
        'txt自由区分1T
        '
        Me.txt自由区分1T.Name = "txt自由区分1T"
        Me.txt自由区分1T.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分1T.Tag = "34"
        Me.txt自由区分1T.Visible = False
        '
        'txt自由区分1F
        '
        Me.txt自由区分1F.Name = "txt自由区分1F"
        Me.txt自由区分1F.Size = New System.Drawing.Size(123, 19)
        Me.txt自由区分1F.Tag = "33"
        Me.txt自由区分1F.Visible = False
        '
        'txt誕生月T
        '
        Me.txt誕生月T.Name = "txt誕生月T"
        Me.txt誕生月T.Size = New System.Drawing.Size(123, 19)
        Me.txt誕生月T.Tag = "16"
        Me.txt誕生月T.Visible = False
        '
        'txt誕生月F
        '
        Me.txt誕生月F.Name = "txt誕生月F"
        Me.txt誕生月F.Size = New System.Drawing.Size(123, 19)
        Me.txt誕生月F.Tag = "15"
        Me.txt誕生月F.Visible = False
        '
        'txt抽出リストT
        '
        Me.txt抽出リストT.Name = "txt抽出リストT"
        Me.txt抽出リストT.Size = New System.Drawing.Size(123, 19)
        Me.txt抽出リストT.Tag = "14"
        Me.txt抽出リストT.Visible = False
        '
        'txt抽出リストF
        '
        Me.txt抽出リストF.Name = "txt抽出リストF"
        Me.txt抽出リストF.Size = New System.Drawing.Size(123, 19)
        Me.txt抽出リストF.Tag = "13"
        Me.txt抽出リストF.Visible = False
        '
        'txt商圏T
        '
        Me.txt商圏T.Name = "txt商圏T"
        Me.txt商圏T.Size = New System.Drawing.Size(123, 19)
        Me.txt商圏T.Tag = "12"
        Me.txt商圏T.Visible = False
        '
        'txt商圏F
        '
        Me.txt商圏F.Name = "txt商圏F"
        Me.txt商圏F.Size = New System.Drawing.Size(123, 19)
        Me.txt商圏F.Tag = "11"
        Me.txt商圏F.Visible = False
        '
        'txt担当者T
        '
        Me.txt担当者T.Name = "txt担当者T"
        Me.txt担当者T.Size = New System.Drawing.Size(123, 19)
        Me.txt担当者T.Tag = "6"
        Me.txt担当者T.Visible = False
        '
        'txt担当者F
        '
        Me.txt担当者F.Name = "txt担当者F"
        Me.txt担当者F.Size = New System.Drawing.Size(123, 19)
        Me.txt担当者F.Tag = "5"
        Me.txt担当者F.Visible = False
        '
        'txt加入店舗T
        '
        Me.txt加入店舗T.Name = "txt加入店舗T"
        Me.txt加入店舗T.Size = New System.Drawing.Size(123, 19)
        Me.txt加入店舗T.Tag = "4"
        Me.txt加入店舗T.Visible = False
        '
        'txt加入店舗F
        '
        Me.txt加入店舗F.Name = "txt加入店舗F"
        Me.txt加入店舗F.Size = New System.Drawing.Size(123, 19)
        Me.txt加入店舗F.Tag = "3"
        Me.txt加入店舗F.Visible = False
        '
        'lbl期間買上額
        '
        Me.lbl期間買上額.Name = "lbl期間買上額"
        Me.lbl期間買上額.Size = New System.Drawing.Size(150, 19)
        Me.lbl期間買上額.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl期間買上額.Visible = False
        '
        'lbl最終来店日
        '
        Me.lbl最終来店日.Name = "lbl最終来店日"
        Me.lbl最終来店日.Size = New System.Drawing.Size(150, 19)
        Me.lbl最終来店日.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl最終来店日.Visible = False
        '
        'lbl集計期間
        '
        Me.lbl集計期間.Name = "lbl集計期間"
        Me.lbl集計期間.Size = New System.Drawing.Size(150, 19)
        Me.lbl集計期間.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl集計期間.Visible = False
        '
        'lblランク
        '
        Me.lblランク.Name = "lblランク"
        Me.lblランク.Size = New System.Drawing.Size(150, 19)
        Me.lblランク.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblランク.Visible = False
        '
        'lbl地区
        '
        Me.lbl地区.Name = "lbl地区"
        Me.lbl地区.Size = New System.Drawing.Size(150, 19)
        Me.lbl地区.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl地区.Visible = False
        '
        'lbl職業
        '
        Me.lbl職業.Name = "lbl職業"
        Me.lbl職業.Size = New System.Drawing.Size(150, 19)
        Me.lbl職業.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl職業.Visible = False
        '
        'lbl結婚
        '
        Me.lbl結婚.Name = "lbl結婚"
        Me.lbl結婚.Size = New System.Drawing.Size(150, 19)
        Me.lbl結婚.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl結婚.Visible = False
        '
        'lbl性別
        '
        Me.lbl性別.Name = "lbl性別"
        Me.lbl性別.Size = New System.Drawing.Size(150, 19)
        Me.lbl性別.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl性別.Visible = False
        '
        'lbl入会日付
        '
        Me.lbl入会日付.Name = "lbl入会日付"
        Me.lbl入会日付.Size = New System.Drawing.Size(150, 19)
        Me.lbl入会日付.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl入会日付.Visible = False
        '
        'lbl自由区分6
        '
        Me.lbl自由区分6.Name = "lbl自由区分6"
        Me.lbl自由区分6.Size = New System.Drawing.Size(150, 19)
        Me.lbl自由区分6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl自由区分6.Visible = False
        '
        'lbl自由区分5
        '
        Me.lbl自由区分5.Name = "lbl自由区分5"
        Me.lbl自由区分5.Size = New System.Drawing.Size(150, 19)
        Me.lbl自由区分5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl自由区分5.Visible = False
        '
        'lbl自由区分4
        '
        Me.lbl自由区分4.Name = "lbl自由区分4"
        Me.lbl自由区分4.Size = New System.Drawing.Size(150, 19)
        Me.lbl自由区分4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl自由区分4.Visible = False
        '
        'lbl自由区分3
        '
        Me.lbl自由区分3.Name = "lbl自由区分3"
        Me.lbl自由区分3.Size = New System.Drawing.Size(150, 19)
        Me.lbl自由区分3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl自由区分3.Visible = False
        '
        'lbl自由区分2
        '
        Me.lbl自由区分2.Name = "lbl自由区分2"
        Me.lbl自由区分2.Size = New System.Drawing.Size(150, 19)
        Me.lbl自由区分2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl自由区分2.Visible = False
        '
        'lbl自由区分1
        '
        Me.lbl自由区分1.Name = "lbl自由区分1"
        Me.lbl自由区分1.Size = New System.Drawing.Size(150, 19)
        Me.lbl自由区分1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl自由区分1.Visible = False
        '
        'lbl誕生月
        '
        Me.lbl誕生月.Name = "lbl誕生月"
        Me.lbl誕生月.Size = New System.Drawing.Size(150, 19)
        Me.lbl誕生月.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl誕生月.Visible = False
        '
        'lbl抽出リスト
        '
        Me.lbl抽出リスト.Name = "lbl抽出リスト"
        Me.lbl抽出リスト.Size = New System.Drawing.Size(150, 19)
        Me.lbl抽出リスト.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl抽出リスト.Visible = False
        '
        'lbl商圏
        '
        Me.lbl商圏.Name = "lbl商圏"
        Me.lbl商圏.Size = New System.Drawing.Size(150, 19)
        Me.lbl商圏.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl商圏.Visible = False
        '
        'lbl担当者
        '
        Me.lbl担当者.Name = "lbl担当者"
        Me.lbl担当者.Size = New System.Drawing.Size(150, 19)
        Me.lbl担当者.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl担当者.Visible = False
        '
        'lbl加入店舗
        '
        Me.lbl加入店舗.Name = "lbl加入店舗"
        Me.lbl加入店舗.Size = New System.Drawing.Size(150, 19)
        Me.lbl加入店舗.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl加入店舗.Visible = False
        '
        'lbl加入店舗F
        '
        Me.lbl加入店舗F.Name = "lbl加入店舗F"
        Me.lbl加入店舗F.Size = New System.Drawing.Size(165, 19)
        Me.lbl加入店舗F.ForeColor = System.Drawing.Color.Blue
        Me.lbl加入店舗F.Visible = False
        '
        'lbl加入店舗T
        '
        Me.lbl加入店舗T.Name = "lbl加入店舗T"
        Me.lbl加入店舗T.Size = New System.Drawing.Size(165, 19)
        Me.lbl加入店舗T.ForeColor = System.Drawing.Color.Blue
        Me.lbl加入店舗T.Visible = False
        '
        'lbl担当者F
        '
        Me.lbl担当者F.Name = "lbl担当者F"
        Me.lbl担当者F.Size = New System.Drawing.Size(165, 19)
        Me.lbl担当者F.ForeColor = System.Drawing.Color.Blue
        Me.lbl担当者F.Visible = False
        '
        'lbl担当者T
        '
        Me.lbl担当者T.Name = "lbl担当者T"
        Me.lbl担当者T.Size = New System.Drawing.Size(165, 19)
        Me.lbl担当者T.ForeColor = System.Drawing.Color.Blue
        Me.lbl担当者T.Visible = False
        '
        'lbl地区F
        '
        Me.lbl地区F.Name = "lbl地区F"
        Me.lbl地区F.Size = New System.Drawing.Size(165, 19)
        Me.lbl地区F.ForeColor = System.Drawing.Color.Blue
        Me.lbl地区F.Visible = False
        '
        'lbl地区T
        '
        Me.lbl地区T.Name = "lbl地区T"
        Me.lbl地区T.Size = New System.Drawing.Size(165, 19)
        Me.lbl地区T.ForeColor = System.Drawing.Color.Blue
        Me.lbl地区T.Visible = False
        '
        'lblランクF
        '
        Me.lblランクF.Name = "lblランクF"
        Me.lblランクF.Size = New System.Drawing.Size(165, 19)
        Me.lblランクF.ForeColor = System.Drawing.Color.Blue
        Me.lblランクF.Visible = False
        '
        'lblランクT
        '
        Me.lblランクT.Name = "lblランクT"
        Me.lblランクT.Size = New System.Drawing.Size(165, 19)
        Me.lblランクT.ForeColor = System.Drawing.Color.Blue
        Me.lblランクT.Visible = False
        '
        'lbl商圏F
        '
        Me.lbl商圏F.Name = "lbl商圏F"
        Me.lbl商圏F.Size = New System.Drawing.Size(165, 19)
        Me.lbl商圏F.ForeColor = System.Drawing.Color.Blue
        Me.lbl商圏F.Visible = False
        '
        'lbl商圏T
        '
        Me.lbl商圏T.Name = "lbl商圏T"
        Me.lbl商圏T.Size = New System.Drawing.Size(165, 19)
        Me.lbl商圏T.ForeColor = System.Drawing.Color.Blue
        Me.lbl商圏T.Visible = False
        '
        'lbl抽出リストF
        '
        Me.lbl抽出リストF.Name = "lbl抽出リストF"
        Me.lbl抽出リストF.Size = New System.Drawing.Size(165, 19)
        Me.lbl抽出リストF.ForeColor = System.Drawing.Color.Blue
        Me.lbl抽出リストF.Visible = False
        '
        'lbl抽出リストT
        '
        Me.lbl抽出リストT.Name = "lbl抽出リストT"
        Me.lbl抽出リストT.Size = New System.Drawing.Size(165, 19)
        Me.lbl抽出リストT.ForeColor = System.Drawing.Color.Blue
        Me.lbl抽出リストT.Visible = False
        '
        'lbl自由区分1F
        '
        Me.lbl自由区分1F.Name = "lbl自由区分1F"
        Me.lbl自由区分1F.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分1F.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分1F.Visible = False
        '
        'lbl自由区分1T
        '
        Me.lbl自由区分1T.Name = "lbl自由区分1T"
        Me.lbl自由区分1T.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分1T.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分1T.Visible = False
        '
        'lbl自由区分2F
        '
        Me.lbl自由区分2F.Name = "lbl自由区分2F"
        Me.lbl自由区分2F.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分2F.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分2F.Visible = False
        '
        'lbl自由区分2T
        '
        Me.lbl自由区分2T.Name = "lbl自由区分2T"
        Me.lbl自由区分2T.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分2T.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分2T.Visible = False
        '
        'lbl自由区分3F
        '
        Me.lbl自由区分3F.Name = "lbl自由区分3F"
        Me.lbl自由区分3F.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分3F.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分3F.Visible = False
        '
        'lbl自由区分3T
        '
        Me.lbl自由区分3T.Name = "lbl自由区分3T"
        Me.lbl自由区分3T.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分3T.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分3T.Visible = False
        '
        'lbl自由区分4F
        '
        Me.lbl自由区分4F.Name = "lbl自由区分4F"
        Me.lbl自由区分4F.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分4F.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分4F.Visible = False
        '
        'lbl自由区分4T
        '
        Me.lbl自由区分4T.Name = "lbl自由区分4T"
        Me.lbl自由区分4T.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分4T.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分4T.Visible = False
        '
        'lbl自由区分5F
        '
        Me.lbl自由区分5F.Name = "lbl自由区分5F"
        Me.lbl自由区分5F.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分5F.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分5F.Visible = False
        '
        'lbl自由区分5T
        '
        Me.lbl自由区分5T.Name = "lbl自由区分5T"
        Me.lbl自由区分5T.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分5T.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分5T.Visible = False
        '
        'lbl自由区分6F
        '
        Me.lbl自由区分6F.Name = "lbl自由区分6F"
        Me.lbl自由区分6F.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分6F.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分6F.Visible = False
        '
        'lbl自由区分6T
        '
        Me.lbl自由区分6T.Name = "lbl自由区分6T"
        Me.lbl自由区分6T.Size = New System.Drawing.Size(165, 19)
        Me.lbl自由区分6T.ForeColor = System.Drawing.Color.Blue
        Me.lbl自由区分6T.Visible = False
        '
        'lbl職業F
        '
        Me.lbl職業F.Name = "lbl職業F"
        Me.lbl職業F.Size = New System.Drawing.Size(165, 19)
        Me.lbl職業F.ForeColor = System.Drawing.Color.Blue
        Me.lbl職業F.Visible = False
        '
        'lbl職業T
        '
        Me.lbl職業T.Name = "lbl職業T"
        Me.lbl職業T.Size = New System.Drawing.Size(165, 19)
        Me.lbl職業T.ForeColor = System.Drawing.Color.Blue
        Me.lbl職業T.Visible = False
        '
        'lbl売上日付から
        '
        Me.lbl売上日付から.Name = "lbl売上日付から"
        Me.lbl売上日付から.Size = New System.Drawing.Size(20, 19)
        Me.lbl売上日付から.Text = "～"
        Me.lbl売上日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上日付から.Visible = False
        '
        'cbo売上日付T
        '
        Me.cbo売上日付T.Name = "cbo売上日付T"
        Me.cbo売上日付T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上日付T.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上日付T.Tag = "46"
        Me.cbo売上日付T.Visible = False
        '
        'cbo売上日付F
        '
        Me.cbo売上日付F.Name = "cbo売上日付F"
        Me.cbo売上日付F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上日付F.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上日付F.Tag = "45"
        Me.cbo売上日付F.Visible = False
        '
        'txt売上日付T
        '
        Me.txt売上日付T.Name = "txt売上日付T"
        Me.txt売上日付T.Size = New System.Drawing.Size(123, 19)
        Me.txt売上日付T.Tag = "46"
        Me.txt売上日付T.Visible = False
        '
        'txt売上日付F
        '
        Me.txt売上日付F.Name = "txt売上日付F"
        Me.txt売上日付F.Size = New System.Drawing.Size(123, 19)
        Me.txt売上日付F.Tag = "45"
        Me.txt売上日付F.Visible = False
        '
        'lbl売上日付
        '
        Me.lbl売上日付.Name = "lbl売上日付"
        Me.lbl売上日付.Size = New System.Drawing.Size(150, 19)
        Me.lbl売上日付.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上日付.Visible = False
        '
        'lbl売上店舗から
        '
        Me.lbl売上店舗から.Name = "lbl売上店舗から"
        Me.lbl売上店舗から.Size = New System.Drawing.Size(20, 19)
        Me.lbl売上店舗から.Text = "～"
        Me.lbl売上店舗から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上店舗から.Visible = False
        '
        'cbo売上店舗T
        '
        Me.cbo売上店舗T.Name = "cbo売上店舗T"
        Me.cbo売上店舗T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上店舗T.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上店舗T.Tag = "48"
        Me.cbo売上店舗T.Visible = False
        '
        'cbo売上店舗F
        '
        Me.cbo売上店舗F.Name = "cbo売上店舗F"
        Me.cbo売上店舗F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上店舗F.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上店舗F.Tag = "47"
        Me.cbo売上店舗F.Visible = False
        '
        'txt売上店舗T
        '
        Me.txt売上店舗T.Name = "txt売上店舗T"
        Me.txt売上店舗T.Size = New System.Drawing.Size(123, 19)
        Me.txt売上店舗T.Tag = "48"
        Me.txt売上店舗T.Visible = False
        '
        'txt売上店舗F
        '
        Me.txt売上店舗F.Name = "txt売上店舗F"
        Me.txt売上店舗F.Size = New System.Drawing.Size(123, 19)
        Me.txt売上店舗F.Tag = "47"
        Me.txt売上店舗F.Visible = False
        '
        'lbl売上店舗
        '
        Me.lbl売上店舗.Name = "lbl売上店舗"
        Me.lbl売上店舗.Size = New System.Drawing.Size(150, 19)
        Me.lbl売上店舗.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上店舗.Visible = False
        '
        'lbl売上店舗F
        '
        Me.lbl売上店舗F.Name = "lbl売上店舗F"
        Me.lbl売上店舗F.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上店舗F.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上店舗F.Visible = False
        '
        'lbl売上店舗T
        '
        Me.lbl売上店舗T.Name = "lbl売上店舗T"
        Me.lbl売上店舗T.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上店舗T.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上店舗T.Visible = False
        '
        'lbl売上部門から
        '
        Me.lbl売上部門から.Name = "lbl売上部門から"
        Me.lbl売上部門から.Size = New System.Drawing.Size(20, 19)
        Me.lbl売上部門から.Text = "～"
        Me.lbl売上部門から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上部門から.Visible = False
        '
        'cbo売上部門T
        '
        Me.cbo売上部門T.Name = "cbo売上部門T"
        Me.cbo売上部門T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上部門T.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上部門T.Tag = "50"
        Me.cbo売上部門T.Visible = False
        '
        'cbo売上部門F
        '
        Me.cbo売上部門F.Name = "cbo売上部門F"
        Me.cbo売上部門F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上部門F.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上部門F.Tag = "49"
        Me.cbo売上部門F.Visible = False
        '
        'txt売上部門T
        '
        Me.txt売上部門T.Name = "txt売上部門T"
        Me.txt売上部門T.Size = New System.Drawing.Size(123, 19)
        Me.txt売上部門T.Tag = "50"
        Me.txt売上部門T.Visible = False
        '
        'txt売上部門F
        '
        Me.txt売上部門F.Name = "txt売上部門F"
        Me.txt売上部門F.Size = New System.Drawing.Size(123, 19)
        Me.txt売上部門F.Tag = "49"
        Me.txt売上部門F.Visible = False
        '
        'lbl売上部門
        '
        Me.lbl売上部門.Name = "lbl売上部門"
        Me.lbl売上部門.Size = New System.Drawing.Size(150, 19)
        Me.lbl売上部門.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上部門.Visible = False
        '
        'lbl売上部門F
        '
        Me.lbl売上部門F.Name = "lbl売上部門F"
        Me.lbl売上部門F.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上部門F.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上部門F.Visible = False
        '
        'lbl売上部門T
        '
        Me.lbl売上部門T.Name = "lbl売上部門T"
        Me.lbl売上部門T.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上部門T.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上部門T.Visible = False
        '
        'lbl売上金額から
        '
        Me.lbl売上金額から.Name = "lbl売上金額から"
        Me.lbl売上金額から.Size = New System.Drawing.Size(20, 19)
        Me.lbl売上金額から.Text = "～"
        Me.lbl売上金額から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上金額から.Visible = False
        '
        'txt売上金額T
        '
        Me.txt売上金額T.Name = "txt売上金額T"
        Me.txt売上金額T.Size = New System.Drawing.Size(123, 19)
        Me.txt売上金額T.Tag = "54"
        Me.txt売上金額T.Visible = False
        '
        'txt売上金額F
        '
        Me.txt売上金額F.Name = "txt売上金額F"
        Me.txt売上金額F.Size = New System.Drawing.Size(123, 19)
        Me.txt売上金額F.Tag = "53"
        Me.txt売上金額F.Visible = False
        '
        'lbl売上金額
        '
        Me.lbl売上金額.Name = "lbl売上金額"
        Me.lbl売上金額.Size = New System.Drawing.Size(150, 19)
        Me.lbl売上金額.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上金額.Visible = False
        '
        'lbl売上商品から
        '
        Me.lbl売上商品から.Name = "lbl売上商品から"
        Me.lbl売上商品から.Size = New System.Drawing.Size(20, 19)
        Me.lbl売上商品から.Text = "～"
        Me.lbl売上商品から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上商品から.Visible = False
        '
        'cbo売上商品T
        '
        Me.cbo売上商品T.Name = "cbo売上商品T"
        Me.cbo売上商品T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上商品T.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上商品T.Tag = "52"
        Me.cbo売上商品T.Visible = False
        '
        'cbo売上商品F
        '
        Me.cbo売上商品F.Name = "cbo売上商品F"
        Me.cbo売上商品F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上商品F.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上商品F.Tag = "51"
        Me.cbo売上商品F.Visible = False
        '
        'txt売上商品T
        '
        Me.txt売上商品T.Name = "txt売上商品T"
        Me.txt売上商品T.Size = New System.Drawing.Size(123, 19)
        Me.txt売上商品T.Tag = "52"
        Me.txt売上商品T.Visible = False
        '
        'txt売上商品F
        '
        Me.txt売上商品F.Name = "txt売上商品F"
        Me.txt売上商品F.Size = New System.Drawing.Size(123, 19)
        Me.txt売上商品F.Tag = "51"
        Me.txt売上商品F.Visible = False
        '
        'lbl売上商品
        '
        Me.lbl売上商品.Name = "lbl売上商品"
        Me.lbl売上商品.Size = New System.Drawing.Size(150, 19)
        Me.lbl売上商品.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上商品.Visible = False
        '
        'lbl売上商品F
        '
        Me.lbl売上商品F.Name = "lbl売上商品F"
        Me.lbl売上商品F.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上商品F.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上商品F.Visible = False
        '
        'lbl売上商品T
        '
        Me.lbl売上商品T.Name = "lbl売上商品T"
        Me.lbl売上商品T.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上商品T.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上商品T.Visible = False
        '
        'lblポイントから
        '
        Me.lblポイントから.Name = "lblポイントから"
        Me.lblポイントから.Size = New System.Drawing.Size(20, 19)
        Me.lblポイントから.Text = "～"
        Me.lblポイントから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblポイントから.Visible = False
        '
        'txtポイントT
        '
        Me.txtポイントT.Name = "txtポイントT"
        Me.txtポイントT.Size = New System.Drawing.Size(123, 19)
        Me.txtポイントT.Tag = "56"
        Me.txtポイントT.Visible = False
        '
        'txtポイントF
        '
        Me.txtポイントF.Name = "txtポイントF"
        Me.txtポイントF.Size = New System.Drawing.Size(123, 19)
        Me.txtポイントF.Tag = "55"
        Me.txtポイントF.Visible = False
        '
        'lblポイント
        '
        Me.lblポイント.Name = "lblポイント"
        Me.lblポイント.Size = New System.Drawing.Size(150, 19)
        Me.lblポイント.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblポイント.Visible = False
        '
        'lbl有効日付から
        '
        Me.lbl有効日付から.Name = "lbl有効日付から"
        Me.lbl有効日付から.Size = New System.Drawing.Size(20, 19)
        Me.lbl有効日付から.Text = "～"
        Me.lbl有効日付から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl有効日付から.Visible = False
        '
        'cbo有効日付T
        '
        Me.cbo有効日付T.Name = "cbo有効日付T"
        Me.cbo有効日付T.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo有効日付T.Size = New System.Drawing.Size(20, 20)
        Me.cbo有効日付T.Tag = "58"
        Me.cbo有効日付T.Visible = False
        '
        'cbo有効日付F
        '
        Me.cbo有効日付F.Name = "cbo有効日付F"
        Me.cbo有効日付F.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo有効日付F.Size = New System.Drawing.Size(20, 20)
        Me.cbo有効日付F.Tag = "57"
        Me.cbo有効日付F.Visible = False
        '
        'txt有効日付T
        '
        Me.txt有効日付T.Name = "txt有効日付T"
        Me.txt有効日付T.Size = New System.Drawing.Size(123, 19)
        Me.txt有効日付T.Tag = "58"
        Me.txt有効日付T.Visible = False
        '
        'txt有効日付F
        '
        Me.txt有効日付F.Name = "txt有効日付F"
        Me.txt有効日付F.Size = New System.Drawing.Size(123, 19)
        Me.txt有効日付F.Tag = "57"
        Me.txt有効日付F.Visible = False
        '
        'lbl有効日付
        '
        Me.lbl有効日付.Name = "lbl有効日付"
        Me.lbl有効日付.Size = New System.Drawing.Size(150, 19)
        Me.lbl有効日付.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl有効日付.Visible = False
        '
        'lbl売上回数から
        '
        Me.lbl売上回数から.Name = "lbl売上回数から"
        Me.lbl売上回数から.Size = New System.Drawing.Size(20, 19)
        Me.lbl売上回数から.Text = "～"
        Me.lbl売上回数から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上回数から.Visible = False
        '
        'txt売上回数T
        '
        Me.txt売上回数T.Name = "txt売上回数T"
        Me.txt売上回数T.Size = New System.Drawing.Size(123, 19)
        Me.txt売上回数T.Tag = "60"
        Me.txt売上回数T.Visible = False
        '
        'txt売上回数F
        '
        Me.txt売上回数F.Name = "txt売上回数F"
        Me.txt売上回数F.Size = New System.Drawing.Size(123, 19)
        Me.txt売上回数F.Tag = "59"
        Me.txt売上回数F.Visible = False
        '
        'lbl売上回数
        '
        Me.lbl売上回数.Name = "lbl売上回数"
        Me.lbl売上回数.Size = New System.Drawing.Size(150, 19)
        Me.lbl売上回数.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上回数.Visible = False
        '
        'btn売上部門
        '
        Me.btn売上部門.Name = "btn売上部門"
        Me.btn売上部門.Size = New System.Drawing.Size(150, 26)
        Me.btn売上部門.Visible = False
        '
        'lbl顧客から
        '
        Me.lbl顧客から.Name = "lbl顧客から"
        Me.lbl顧客から.Size = New System.Drawing.Size(20, 19)
        Me.lbl顧客から.Text = "～"
        Me.lbl顧客から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl顧客から.Visible = False
        '
        'txt顧客T
        '
        Me.txt顧客T.Name = "txt顧客T"
        Me.txt顧客T.Size = New System.Drawing.Size(123, 19)
        Me.txt顧客T.Tag = "62"
        Me.txt顧客T.Visible = False
        '
        'txt顧客F
        '
        Me.txt顧客F.Name = "txt顧客F"
        Me.txt顧客F.Size = New System.Drawing.Size(123, 19)
        Me.txt顧客F.Tag = "61"
        Me.txt顧客F.Visible = False
        '
        'lbl顧客
        '
        Me.lbl顧客.Name = "lbl顧客"
        Me.lbl顧客.Size = New System.Drawing.Size(150, 19)
        Me.lbl顧客.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl顧客.Visible = False
        '
        'txt売上品番T
        '
        Me.txt売上品番T.Name = "txt売上品番T"
        Me.txt売上品番T.Size = New System.Drawing.Size(123, 19)
        Me.txt売上品番T.Tag = "64"
        Me.txt売上品番T.Visible = False
        '
        'txt売上品番F
        '
        Me.txt売上品番F.Name = "txt売上品番F"
        Me.txt売上品番F.Size = New System.Drawing.Size(123, 19)
        Me.txt売上品番F.Tag = "63"
        Me.txt売上品番F.Visible = False
        '
        'lbl売上品番から
        '
        Me.lbl売上品番から.Name = "lbl売上品番から"
        Me.lbl売上品番から.Size = New System.Drawing.Size(20, 19)
        Me.lbl売上品番から.Text = "～"
        Me.lbl売上品番から.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上品番から.Visible = False
        '
        'lbl売上品番
        '
        Me.lbl売上品番.Name = "lbl売上品番"
        Me.lbl売上品番.Size = New System.Drawing.Size(150, 19)
        Me.lbl売上品番.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl売上品番.Visible = False
        '
        'lbl売上品番F
        '
        Me.lbl売上品番F.Name = "lbl売上品番F"
        Me.lbl売上品番F.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上品番F.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上品番F.Visible = False
        '
        'lbl売上品番T
        '
        Me.lbl売上品番T.Name = "lbl売上品番T"
        Me.lbl売上品番T.Size = New System.Drawing.Size(165, 19)
        Me.lbl売上品番T.ForeColor = System.Drawing.Color.Blue
        Me.lbl売上品番T.Visible = False
        '
        'lbl発行店舗名
        '
        Me.lbl発行店舗名.Name = "lbl発行店舗名"
        Me.lbl発行店舗名.Size = New System.Drawing.Size(165, 19)
        Me.lbl発行店舗名.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl発行店舗名.Visible = False
        '
        'txt発行店舗
        '
        Me.txt発行店舗.Name = "txt発行店舗"
        Me.txt発行店舗.Size = New System.Drawing.Size(123, 19)
        Me.txt発行店舗.Tag = "65"
        Me.txt発行店舗.Visible = False
        '
        'cbo発行店舗
        '
        Me.cbo発行店舗.Name = "cbo発行店舗"
        Me.cbo発行店舗.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo発行店舗.Size = New System.Drawing.Size(20, 20)
        Me.cbo発行店舗.Tag = "65"
        Me.cbo発行店舗.Visible = False
        '
        'lbl発行店舗
        '
        Me.lbl発行店舗.Name = "lbl発行店舗"
        Me.lbl発行店舗.Size = New System.Drawing.Size(150, 19)
        Me.lbl発行店舗.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl発行店舗.Visible = False
        '
        'txt売上メーカーT
        '
        Me.txt売上メーカーT.Name = "txt売上メーカーT"
        Me.txt売上メーカーT.Size = New System.Drawing.Size(123, 19)
        Me.txt売上メーカーT.Tag = "68"
        Me.txt売上メーカーT.Visible = False
        '
        'txt売上メーカーF
        '
        Me.txt売上メーカーF.Name = "txt売上メーカーF"
        Me.txt売上メーカーF.Size = New System.Drawing.Size(123, 19)
        Me.txt売上メーカーF.Tag = "67"
        Me.txt売上メーカーF.Visible = False
        '
        'btn売上メーカー
        '
        Me.btn売上メーカー.Name = "btn売上メーカー"
        Me.btn売上メーカー.Size = New System.Drawing.Size(150, 26)
        Me.btn売上メーカー.Visible = False
        '
        'lbl売上メーカーから
        '
        Me.lbl売上メーカーから.Name = "lbl売上メーカーから"
        Me.lbl売上メーカーから.Size = New System.Drawing.Size(20, 19)
        Me.lbl売上メーカーから.Text = "～"
        Me.lbl売上メーカーから.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl売上メーカーから.Visible = False
        '
        'cbo売上メーカーT
        '
        Me.cbo売上メーカーT.Name = "cbo売上メーカーT"
        Me.cbo売上メーカーT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo売上メーカーT.Size = New System.Drawing.Size(20, 20)
        Me.cbo売上メーカーT.Tag = "68"
        Me.cbo売上メーカーT.Visible = False
        '
        'CntHP
        '
        Me.CntHP.Location = New System.Drawing.Point(0, 0)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(1010, 80)
        Me.CntHP.TabIndex = 3
        '
        'gbx対象範囲
        '
        Me.gbx対象範囲.Controls.Add(Me.rbn全対象)
        Me.gbx対象範囲.Controls.Add(Me.rbn顧客のみ)
        Me.gbx対象範囲.Controls.Add(Me.rbn売上のみ)
        Me.gbx対象範囲.Location = New System.Drawing.Point(25, 105)
        Me.gbx対象範囲.Name = "gbx対象範囲"
        Me.gbx対象範囲.Size = New System.Drawing.Size(963, 50)
        Me.gbx対象範囲.TabIndex = 0
        Me.gbx対象範囲.TabStop = False
        Me.gbx対象範囲.Visible = False
        '
        'rbn全対象
        '
        Me.rbn全対象.AutoSize = True
        Me.rbn全対象.Name = "rbn全対象"
        Me.rbn全対象.TabIndex = 0
        Me.rbn全対象.Visible = False
        '
        'rbn顧客のみ
        '
        Me.rbn顧客のみ.AutoSize = True
        Me.rbn顧客のみ.Name = "rbn顧客のみ"
        Me.rbn顧客のみ.TabIndex = 1
        Me.rbn顧客のみ.Visible = False
        '
        'rbn売上のみ
        '
        Me.rbn売上のみ.AutoSize = True
        Me.rbn売上のみ.Name = "rbn売上のみ"
        Me.rbn売上のみ.TabIndex = 2
        Me.rbn売上のみ.Visible = False
        '
        'Tab選択
        '
        Me.Tab選択.Controls.Add(Me.Tab顧客選択)
        Me.Tab選択.Controls.Add(Me.Tab売上選択)
        Me.Tab選択.Location = New System.Drawing.Point(8, 162)
        Me.Tab選択.Name = "Tab選択"
        Me.Tab選択.SelectedIndex = 0
        Me.Tab選択.Size = New System.Drawing.Size(994, 440)
        Me.Tab選択.TabIndex = 1
        '
        'Tab顧客選択
        '
        Me.Tab顧客選択.Controls.Add(Me.lbl郵便番号)
        Me.Tab顧客選択.Controls.Add(Me.lblDM発行)
        Me.Tab顧客選択.Controls.Add(Me.txt郵便番号F)
        Me.Tab顧客選択.Controls.Add(Me.txt郵便番号T)
        Me.Tab顧客選択.Controls.Add(Me.cbo郵便番号F)
        Me.Tab顧客選択.Controls.Add(Me.lbl郵便番号から)
        Me.Tab顧客選択.Controls.Add(Me.cbo郵便番号T)
        Me.Tab顧客選択.Controls.Add(Me.txtDM発行F)
        Me.Tab顧客選択.Controls.Add(Me.txtDM発行T)
        Me.Tab顧客選択.Controls.Add(Me.lblDM発行から)
        Me.Tab顧客選択.Controls.Add(Me.lblDM発行Note)
        Me.Tab顧客選択.Controls.Add(Me.lbl郵便番号F)
        Me.Tab顧客選択.Controls.Add(Me.lbl郵便番号T)
        Me.Tab顧客選択.Controls.Add(Me.lbl結婚Note)
        Me.Tab顧客選択.Controls.Add(Me.lbl性別Note)
        Me.Tab顧客選択.Controls.Add(Me.lbl期間買上額から)
        Me.Tab顧客選択.Controls.Add(Me.lbl最終来店日から)
        Me.Tab顧客選択.Controls.Add(Me.lbl集計期間から)
        Me.Tab顧客選択.Controls.Add(Me.lblランクから)
        Me.Tab顧客選択.Controls.Add(Me.lbl地区から)
        Me.Tab顧客選択.Controls.Add(Me.lbl職業から)
        Me.Tab顧客選択.Controls.Add(Me.lbl結婚から)
        Me.Tab顧客選択.Controls.Add(Me.lbl性別から)
        Me.Tab顧客選択.Controls.Add(Me.lbl入会日付から)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分6から)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分5から)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分4から)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分3から)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分2から)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分1から)
        Me.Tab顧客選択.Controls.Add(Me.lbl誕生月から)
        Me.Tab顧客選択.Controls.Add(Me.lbl抽出リストから)
        Me.Tab顧客選択.Controls.Add(Me.lbl商圏から)
        Me.Tab顧客選択.Controls.Add(Me.lbl担当者から)
        Me.Tab顧客選択.Controls.Add(Me.lbl加入店舗から)
        Me.Tab顧客選択.Controls.Add(Me.cbo最終来店日T)
        Me.Tab顧客選択.Controls.Add(Me.cbo最終来店日F)
        Me.Tab顧客選択.Controls.Add(Me.cbo集計期間T)
        Me.Tab顧客選択.Controls.Add(Me.cbo集計期間F)
        Me.Tab顧客選択.Controls.Add(Me.cboランクT)
        Me.Tab顧客選択.Controls.Add(Me.cboランクF)
        Me.Tab顧客選択.Controls.Add(Me.cbo地区T)
        Me.Tab顧客選択.Controls.Add(Me.cbo地区F)
        Me.Tab顧客選択.Controls.Add(Me.cbo職業T)
        Me.Tab顧客選択.Controls.Add(Me.cbo職業F)
        Me.Tab顧客選択.Controls.Add(Me.cbo入会日付T)
        Me.Tab顧客選択.Controls.Add(Me.cbo入会日付F)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分6T)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分6F)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分5T)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分5F)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分4T)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分4F)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分3T)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分3F)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分2T)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分2F)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分1T)
        Me.Tab顧客選択.Controls.Add(Me.cbo自由区分1F)
        Me.Tab顧客選択.Controls.Add(Me.cbo抽出リストT)
        Me.Tab顧客選択.Controls.Add(Me.cbo抽出リストF)
        Me.Tab顧客選択.Controls.Add(Me.cbo商圏T)
        Me.Tab顧客選択.Controls.Add(Me.cbo商圏F)
        Me.Tab顧客選択.Controls.Add(Me.cbo担当者T)
        Me.Tab顧客選択.Controls.Add(Me.cbo担当者F)
        Me.Tab顧客選択.Controls.Add(Me.cbo加入店舗T)
        Me.Tab顧客選択.Controls.Add(Me.cbo加入店舗F)
        Me.Tab顧客選択.Controls.Add(Me.txt期間買上額T)
        Me.Tab顧客選択.Controls.Add(Me.txt期間買上額F)
        Me.Tab顧客選択.Controls.Add(Me.txt最終来店日T)
        Me.Tab顧客選択.Controls.Add(Me.txt最終来店日F)
        Me.Tab顧客選択.Controls.Add(Me.txt集計期間T)
        Me.Tab顧客選択.Controls.Add(Me.txt集計期間F)
        Me.Tab顧客選択.Controls.Add(Me.txt結婚T)
        Me.Tab顧客選択.Controls.Add(Me.txtランクT)
        Me.Tab顧客選択.Controls.Add(Me.txtランクF)
        Me.Tab顧客選択.Controls.Add(Me.txt地区T)
        Me.Tab顧客選択.Controls.Add(Me.txt地区F)
        Me.Tab顧客選択.Controls.Add(Me.txt職業T)
        Me.Tab顧客選択.Controls.Add(Me.txt職業F)
        Me.Tab顧客選択.Controls.Add(Me.txt結婚F)
        Me.Tab顧客選択.Controls.Add(Me.txt性別T)
        Me.Tab顧客選択.Controls.Add(Me.txt性別F)
        Me.Tab顧客選択.Controls.Add(Me.txt入会日付T)
        Me.Tab顧客選択.Controls.Add(Me.txt入会日付F)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分6T)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分6F)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分5T)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分5F)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分4T)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分4F)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分3T)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分3F)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分2T)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分2F)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分1T)
        Me.Tab顧客選択.Controls.Add(Me.txt自由区分1F)
        Me.Tab顧客選択.Controls.Add(Me.txt誕生月T)
        Me.Tab顧客選択.Controls.Add(Me.txt誕生月F)
        Me.Tab顧客選択.Controls.Add(Me.txt抽出リストT)
        Me.Tab顧客選択.Controls.Add(Me.txt抽出リストF)
        Me.Tab顧客選択.Controls.Add(Me.txt商圏T)
        Me.Tab顧客選択.Controls.Add(Me.txt商圏F)
        Me.Tab顧客選択.Controls.Add(Me.txt担当者T)
        Me.Tab顧客選択.Controls.Add(Me.txt担当者F)
        Me.Tab顧客選択.Controls.Add(Me.txt加入店舗T)
        Me.Tab顧客選択.Controls.Add(Me.txt加入店舗F)
        Me.Tab顧客選択.Controls.Add(Me.lbl期間買上額)
        Me.Tab顧客選択.Controls.Add(Me.lbl最終来店日)
        Me.Tab顧客選択.Controls.Add(Me.lbl集計期間)
        Me.Tab顧客選択.Controls.Add(Me.lblランク)
        Me.Tab顧客選択.Controls.Add(Me.lbl地区)
        Me.Tab顧客選択.Controls.Add(Me.lbl職業)
        Me.Tab顧客選択.Controls.Add(Me.lbl結婚)
        Me.Tab顧客選択.Controls.Add(Me.lbl性別)
        Me.Tab顧客選択.Controls.Add(Me.lbl入会日付)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分6)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分5)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分4)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分3)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分2)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分1)
        Me.Tab顧客選択.Controls.Add(Me.lbl誕生月)
        Me.Tab顧客選択.Controls.Add(Me.lbl抽出リスト)
        Me.Tab顧客選択.Controls.Add(Me.lbl商圏)
        Me.Tab顧客選択.Controls.Add(Me.lbl担当者)
        Me.Tab顧客選択.Controls.Add(Me.lbl加入店舗)
        Me.Tab顧客選択.Controls.Add(Me.lbl加入店舗F)
        Me.Tab顧客選択.Controls.Add(Me.lbl加入店舗T)
        Me.Tab顧客選択.Controls.Add(Me.lbl担当者F)
        Me.Tab顧客選択.Controls.Add(Me.lbl担当者T)
        Me.Tab顧客選択.Controls.Add(Me.lbl地区F)
        Me.Tab顧客選択.Controls.Add(Me.lbl地区T)
        Me.Tab顧客選択.Controls.Add(Me.lblランクF)
        Me.Tab顧客選択.Controls.Add(Me.lblランクT)
        Me.Tab顧客選択.Controls.Add(Me.lbl商圏F)
        Me.Tab顧客選択.Controls.Add(Me.lbl商圏T)
        Me.Tab顧客選択.Controls.Add(Me.lbl抽出リストF)
        Me.Tab顧客選択.Controls.Add(Me.lbl抽出リストT)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分1F)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分1T)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分2F)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分2T)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分3F)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分3T)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分4F)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分4T)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分5F)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分5T)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分6F)
        Me.Tab顧客選択.Controls.Add(Me.lbl自由区分6T)
        Me.Tab顧客選択.Controls.Add(Me.lbl職業F)
        Me.Tab顧客選択.Controls.Add(Me.lbl職業T)
        Me.Tab顧客選択.Controls.Add(Me.lblポイントから)
        Me.Tab顧客選択.Controls.Add(Me.txtポイントT)
        Me.Tab顧客選択.Controls.Add(Me.txtポイントF)
        Me.Tab顧客選択.Controls.Add(Me.lblポイント)
        Me.Tab顧客選択.Controls.Add(Me.lbl有効日付から)
        Me.Tab顧客選択.Controls.Add(Me.cbo有効日付T)
        Me.Tab顧客選択.Controls.Add(Me.cbo有効日付F)
        Me.Tab顧客選択.Controls.Add(Me.txt有効日付T)
        Me.Tab顧客選択.Controls.Add(Me.txt有効日付F)
        Me.Tab顧客選択.Controls.Add(Me.lbl有効日付)
        Me.Tab顧客選択.Controls.Add(Me.lbl顧客から)
        Me.Tab顧客選択.Controls.Add(Me.txt顧客T)
        Me.Tab顧客選択.Controls.Add(Me.txt顧客F)
        Me.Tab顧客選択.Controls.Add(Me.lbl顧客)
        Me.Tab顧客選択.Controls.Add(Me.lbl発行店舗名)
        Me.Tab顧客選択.Controls.Add(Me.txt発行店舗)
        Me.Tab顧客選択.Controls.Add(Me.cbo発行店舗)
        Me.Tab顧客選択.Controls.Add(Me.lbl発行店舗)
        Me.Tab顧客選択.Name = "Tab顧客選択"
        Me.Tab顧客選択.Text = "顧客選択"
        Me.Tab顧客選択.UseVisualStyleBackColor = True
        '
        'Tab売上選択
        '
        Me.Tab売上選択.Controls.Add(Me.cbo売上メーカーF)
        Me.Tab売上選択.Controls.Add(Me.lbl売上メーカー)
        Me.Tab売上選択.Controls.Add(Me.lbl売上メーカーF)
        Me.Tab売上選択.Controls.Add(Me.lbl売上メーカーT)
        Me.Tab売上選択.Controls.Add(Me.btn売上店舗)
        Me.Tab売上選択.Controls.Add(Me.lbl売上PSから)
        Me.Tab売上選択.Controls.Add(Me.txt売上PST)
        Me.Tab売上選択.Controls.Add(Me.txt売上PSF)
        Me.Tab売上選択.Controls.Add(Me.lbl売上PS)
        Me.Tab売上選択.Controls.Add(Me.lbl売上属性から)
        Me.Tab売上選択.Controls.Add(Me.txt売上属性T)
        Me.Tab売上選択.Controls.Add(Me.txt売上属性F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上属性)
        Me.Tab売上選択.Controls.Add(Me.txt売上ゾーンT)
        Me.Tab売上選択.Controls.Add(Me.txt売上ゾーンF)
        Me.Tab売上選択.Controls.Add(Me.lbl売上ゾーンから)
        Me.Tab売上選択.Controls.Add(Me.cbo売上ゾーンT)
        Me.Tab売上選択.Controls.Add(Me.cbo売上ゾーンF)
        Me.Tab売上選択.Controls.Add(Me.lbl売上ゾーン)
        Me.Tab売上選択.Controls.Add(Me.lbl売上ゾーンF)
        Me.Tab売上選択.Controls.Add(Me.lbl売上ゾーンT)
        Me.Tab売上選択.Controls.Add(Me.lbl売上日付から)
        Me.Tab売上選択.Controls.Add(Me.cbo売上日付T)
        Me.Tab売上選択.Controls.Add(Me.cbo売上日付F)
        Me.Tab売上選択.Controls.Add(Me.txt売上日付T)
        Me.Tab売上選択.Controls.Add(Me.txt売上日付F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上日付)
        Me.Tab売上選択.Controls.Add(Me.lbl売上店舗から)
        Me.Tab売上選択.Controls.Add(Me.cbo売上店舗T)
        Me.Tab売上選択.Controls.Add(Me.cbo売上店舗F)
        Me.Tab売上選択.Controls.Add(Me.txt売上店舗T)
        Me.Tab売上選択.Controls.Add(Me.txt売上店舗F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上店舗)
        Me.Tab売上選択.Controls.Add(Me.lbl売上店舗F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上店舗T)
        Me.Tab売上選択.Controls.Add(Me.lbl売上部門から)
        Me.Tab売上選択.Controls.Add(Me.cbo売上部門T)
        Me.Tab売上選択.Controls.Add(Me.cbo売上部門F)
        Me.Tab売上選択.Controls.Add(Me.txt売上部門T)
        Me.Tab売上選択.Controls.Add(Me.txt売上部門F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上部門)
        Me.Tab売上選択.Controls.Add(Me.lbl売上部門F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上部門T)
        Me.Tab売上選択.Controls.Add(Me.lbl売上金額から)
        Me.Tab売上選択.Controls.Add(Me.txt売上金額T)
        Me.Tab売上選択.Controls.Add(Me.txt売上金額F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上金額)
        Me.Tab売上選択.Controls.Add(Me.lbl売上商品から)
        Me.Tab売上選択.Controls.Add(Me.cbo売上商品T)
        Me.Tab売上選択.Controls.Add(Me.cbo売上商品F)
        Me.Tab売上選択.Controls.Add(Me.txt売上商品T)
        Me.Tab売上選択.Controls.Add(Me.txt売上商品F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上商品)
        Me.Tab売上選択.Controls.Add(Me.lbl売上商品F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上商品T)
        Me.Tab売上選択.Controls.Add(Me.lbl売上回数から)
        Me.Tab売上選択.Controls.Add(Me.txt売上回数T)
        Me.Tab売上選択.Controls.Add(Me.txt売上回数F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上回数)
        Me.Tab売上選択.Controls.Add(Me.btn売上部門)
        Me.Tab売上選択.Controls.Add(Me.txt売上品番T)
        Me.Tab売上選択.Controls.Add(Me.txt売上品番F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上品番から)
        Me.Tab売上選択.Controls.Add(Me.lbl売上品番)
        Me.Tab売上選択.Controls.Add(Me.lbl売上品番F)
        Me.Tab売上選択.Controls.Add(Me.lbl売上品番T)
        Me.Tab売上選択.Controls.Add(Me.txt売上メーカーT)
        Me.Tab売上選択.Controls.Add(Me.txt売上メーカーF)
        Me.Tab売上選択.Controls.Add(Me.btn売上メーカー)
        Me.Tab売上選択.Controls.Add(Me.lbl売上メーカーから)
        Me.Tab売上選択.Controls.Add(Me.cbo売上メーカーT)
        Me.Tab売上選択.Name = "Tab売上選択"
        Me.Tab売上選択.Text = "売上選択"
        Me.Tab売上選択.UseVisualStyleBackColor = True
        '
        'lblMemo1
        '
        Me.lblMemo1.Location = New System.Drawing.Point(25, 608)
        Me.lblMemo1.Name = "lblMemo1"
        Me.lblMemo1.Size = New System.Drawing.Size(640, 19)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(760, 608)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 19)
        Me.Label1.Text = "抽出顧客数："
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl抽出顧客
        '
        Me.lbl抽出顧客.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl抽出顧客.Location = New System.Drawing.Point(872, 608)
        Me.lbl抽出顧客.Name = "lbl抽出顧客"
        Me.lbl抽出顧客.Size = New System.Drawing.Size(110, 19)
        Me.lbl抽出顧客.Text = "0"
        Me.lbl抽出顧客.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 632)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(1010, 99)
        Me.CntFP.TabIndex = 2
        '
        'mFrmH1003KT
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1010, 731)
        Me.Controls.Add(Me.gbx対象範囲)
        Me.Controls.Add(Me.Tab選択)
        Me.Controls.Add(Me.lblMemo1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl抽出顧客)
        Me.Controls.Add(Me.CntHP)
        Me.Controls.Add(Me.CntFP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "mFrmH1003KT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "顧客抽出"
        Me.Tab選択.ResumeLayout(False)
        Me.Tab顧客選択.ResumeLayout(False)
        Me.Tab売上選択.ResumeLayout(False)
        Me.gbx対象範囲.ResumeLayout(False)
        Me.gbx対象範囲.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
