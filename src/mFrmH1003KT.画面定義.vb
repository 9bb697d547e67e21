' Builds the comma-separated screen definition held in mXml画面定義 and turns it into the form's
' working tables. subXML_NoFile fills every property of mXml画面定義 with built-in default rows and
' serializes the object to the file named by mstrXml画面定義_File. subXml_to_項目Data splits each row on
' commas and hands the pieces to per-kind converters, which fill gudt項目Data (input items), the
' check box and radio definitions, gudt帳票ヘッダー項目Data (report headers), gstrPrinterNm and
' gudtCommandData. mXml画面定義 is the shared state, so whichever values it holds when
' subXml_to_項目Data runs are the ones converted.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a complete default definition: each property gets a fixed comma-separated row, then
    ''' the whole object is serialized, so a later deserialize of that file yields these same
    ''' strings.
    ''' </summary>
    Private Sub subXML_NoFile()
        ' Column legend for the item rows below, where field 0 is always the placeholder Dummy.
        ' subXml_to_項目Data never splits this row, so changing it changes only the file text and
        ' not any item.
        mXml画面定義.Xml名称 = "Dummy,Name               ,Flag,Key,PosX,PosY,Inde,Tabs,Home,Order,Note,NoteContents          ,ToTxtFlag,InitFrom,     InitTo       ,NnsMaxByte,CopyFlag,Memo1                                                    ,Meno2             ,"
        ' Title row, converted into slot 0 of gudt項目Data; it carries the heading text in the Memo1
        ' column and 0999 in the Home column.
        mXml画面定義.Xmlタイトル = _
          "Dummy,               ,0000,000,0000,0000,0000,0000,0999,00000,0000,                      ,000000000,0000000000000,0000000000000,0000000000,00000000,顧 客 抽 出                                   ,                  ,"
        ' Worked reading against the legend: Name "郵便番号*:", Flag 0001, Key 001, PosX 0025, PosY
        ' 0050, Inde 0002, Tabs 0001, Home 0024, InitTo 0000009999999, NnsMaxByte 8, CopyFlag 1,
        ' and a Memo1 prompt text.
        mXml画面定義.Xml郵便番号 = _
          "Dummy,郵便番号*:     ,0001,001,0025,0050,0002,0001,0024,00000,0000,郵便番号              ,000000001,0000000000000,0000009999999,0000000008,00000001,郵便番号を設定してください。　０－９９９９９             ,                  ,"
        mXml画面定義.Xml加入店舗 = _
          "Dummy,加入店舗*:     ,0001,002,0025,0090,0003,0001,0003,00000,0002,加入店舗              ,000000001,0000000000000,0000000099999,0000000005,00000000,加入店舗を設定してください。  ０－９９９９９             ,                  ,                  ,"
        mXml画面定義.Xml担当者 = _
          "Dummy,担当者*:         ,0001,003,0025,0130,0004,0001,0014,00000,0002,担当者                ,000000001,0000000000000,9999999999999,0000000013,00000000,担当者を設定してください。  ０－９９９９９               ,                  ,"
        mXml画面定義.Xml地区 = _
          "Dummy,地区*:             ,0001,004,0025,0170,0005,0001,0013,00000,0000,地区                  ,000000001,0000000000000,0000000099999,0000000005,00000001,地区を設定してください。　０－９９９９９                 ,                  ,"
        mXml画面定義.Xmlランク = _
          "Dummy,ランク :         ,0001,005,0025,0210,0006,0001,0000,00000,0000,ランク                ,000000001,0000000000000,0000000000099,0000000002,00000001,ランクを設定してください。　０－９９                     ,                  ,"
        ' Along with 抽出リスト, 集計期間 and 期間買上額, this row has Flag 0000 and Inde/Tabs 0000, and its
        ' label reads 使用禁止.
        mXml画面定義.Xml商圏 = _
          "Dummy,使用禁止 :         ,0000,006,0025,0210,0000,0000,0000,00000,0000,商圏　　              ,000000001,0000000000000,0000000000099,0000000002,00000001,商圏を設定してください。　０－９９                       ,                  ,"
        mXml画面定義.Xml抽出リスト = _
          "Dummy,使用禁止ト:  ,0000,007,0025,0230,0000,0000,0000,00000,0000,抽出リスト            ,000000001,0000000000000,0000000000099,0000000002,00000001,抽出リストを設定してください。　０－９９                 ,                  ,"
        mXml画面定義.Xml誕生月 = _
          "Dummy,誕生月 :         ,0001,008,0025,0250,0007,0001,0000,00000,0002,誕生月                ,000000001,0000000000000,0000000000012,0000000002,00000000,誕生月を設定してください。　０－９９                     ,                  ,"
        mXml画面定義.Xml性別 = _
          "Dummy,性別 : 　　　  　  ,0001,009,0025,0270,0008,0001,0000,00000,0000,性別　　　            ,000000001,0000000000000,0000000000009,0000000001,00000001,性別を設定してください。　０:不明　1:女性　2:男性　3:法人,                  ,"
        mXml画面定義.Xml結婚 = _
          "Dummy,結婚 : 　　　  　  ,0001,010,0025,0290,0009,0001,0000,00000,0000,結婚　　　            ,000000001,0000000000000,0000000000009,0000000001,00000001,結婚を設定してください。　０:不明　1:既婚　2:未婚        ,                  ,"
        mXml画面定義.Xml職業 = _
          "Dummy,職業 : 　　　  　  ,0001,011,0025,0330,0010,0001,0000,00000,0000,職業　　　            ,000000001,0000000000000,0000000009999,0000000004,00000001,職業を設定してください。　０－９９９９                   ,                  ,"
        mXml画面定義.XmlDM発行 = _
          "Dummy,DM発行 : 　　　  ,0001,012,0510,0010,0013,0001,0000,00000,0000,DM発行　　　          ,000000001,0000000000000,0000000000009,0000000001,00000001,DM発行を設定してください。　０：送付　１：しない　２：エラー ,                  ,"
        mXml画面定義.Xml入会日付 = _
          "Dummy,入会日付*: 　　,0001,013,0025,0350,0011,0001,0900,00000,0000,入会日付　　          ,000000001,0000000000000,0000099999999,0000000010,00000000,入会日付を設定してください。　０－９９９９９９９９       ,                  ,"
        mXml画面定義.Xml有効日付 = _
          "Dummy,有効日付*: 　　,0001,013,0025,0370,0012,0001,0900,00000,0000,有効日付　　          ,000000001,0000000000000,0000099999999,0000000010,00000000,有効日付を設定してください。　０－９９９９９９９９       ,                  ,"
        mXml画面定義.Xml集計期間 = _
          "Dummy,使用禁止 : 　  ,0000,014,0510,0050,0000,0000,0900,00000,0000,集計期間　            ,000000001,0000000000000,0000099999999,0000000010,00000001,集計期間を設定してください。　０－９９９９９９９９       ,                  ,"
        mXml画面定義.Xml最終来店日 = _
          "Dummy,最終来店日*: ,0001,015,0510,0050,0014,0001,0900,00000,0000,最終来店日            ,000000001,0000000000000,0000099999999,0000000010,00000001,最終来店日を設定してください。　０－９９９９９９９９     ,                  ,"
        mXml画面定義.Xml期間買上額 = _
          "Dummy,使用禁止 :   ,0000,016,0510,0090,0000,0000,0000,00000,0000,期間買上額            ,000000001,0000000000000,0009999999999,0000000010,00000001,期間買上額してください。　０－９９９９９９９９９９       ,                  ,"
        mXml画面定義.Xml自由区分1 = _
          "Dummy,顧客区分1*: 　,0001,017,0510,0130,0016,0001,0013,00000,0000,顧客区分1　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分1を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml自由区分2 = _
          "Dummy,顧客区分2*:   ,0001,018,0510,0170,0017,0001,0013,00000,0000,顧客区分2　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分2を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml自由区分3 = _
          "Dummy,顧客区分3*:   ,0001,019,0510,0210,0018,0001,0013,00000,0000,顧客区分3　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分3を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml自由区分4 = _
          "Dummy,顧客区分4*:   ,0001,021,0510,0250,0019,0001,0013,00000,0000,顧客区分4　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分4を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml自由区分5 = _
          "Dummy,顧客区分5*:   ,0001,022,0510,0290,0020,0001,0013,00000,0000,顧客区分5　           ,000000001,0000000000000,0000000009999,0000000004,00000001,顧客区分5を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml自由区分6 = _
          "Dummy,自由区分6*:   ,0001,023,0510,0330,0021,0001,0013,00000,0000,顧客区分6　           ,000000001,0000000000000,0000000009999,0000000004,00000001,自由区分6を設定してください。　０－９９９９              ,                  ,"
        mXml画面定義.Xml売上日付 = _
          "Dummy,売上日付 :     ,0001,024,0250,0010,0022,0001,0900,00000,0000,売上日付              ,000000001,0000000000000,0000099999999,0000000010,00000001,売上日付を設定してください。　０－９９９９９９９９     ,                  ,"
        mXml画面定義.Xml売上店舗 = _
          "Dummy,売上店舗*:     ,0001,025,0250,0050,0023,0001,0003,00000,0000,売上店舗              ,000000001,0000000000000,0000000099999,0000000005,00000000,売上店舗を設定してください。  ０－９９９９９             ,                  ,                  ,"
        ' Its Key column reads 034, matching the gudt項目Data slot it is converted into, even though
        ' it sits between the 025 and 026 rows here.
        mXml画面定義.Xml売上メーカー = _
          "Dummy,売上ﾒｰｶｰ*: ,0001,034,0250,0090,0024,0001,0009,00000,0000,売上ﾒｰｶｰ              ,000000001,0000000000000,0000999999999,0000000009,00000000,売上ﾒｰｶｰを設定してください。  ０－９９９９９９９９９             ,                  ,                  ,"
        mXml画面定義.Xml売上部門 = _
          "Dummy,売上部門*:     ,0001,026,0250,0130,0025,0001,0005,00000,0000,売上部門              ,000000001,0000000000000,0000000009999,0000000004,00000000,売上部門を設定してください。  ０－９９９９             ,                  ,                  ,"
        mXml画面定義.Xml売上商品 = _
          "Dummy,売上商品 :     ,0001,027,0250,0210,0027,0001,0000,00000,0000,売上商品              ,000000000,0000000000000,0000000099999,0000000013,00000000,売上商品を設定してください。  ０－９９９９９９９９９９９９９             ,                  ,                  ,"
        mXml画面定義.Xml売上金額 = _
          "Dummy,売上金額 :     ,0001,028,0250,0260,0028,0001,0000,00000,0000,売上金額              ,000000001,0000000000000,0000099999999,0000000008,00000000,売上金額を設定してください。  ０－９９９９９９９９             ,                  ,                  ,"
        mXml画面定義.Xml売上回数 = _
          "Dummy,売上回数 :     ,0001,030,0250,0280,0029,0001,0000,00000,0000,売上回数              ,000000001,0000000000000,0000099999999,0000000008,00000000,売上回数を設定してください。  ０－９９９９９９９９             ,                  ,                  ,"
        mXml画面定義.Xml売上PS = _
          "Dummy,売上PS :         ,0001,035,0250,0310,0035,0001,0000,00000,0000,売上PS                ,000000001,0000000000000,0000000000009,0000000001,00000000,売上PSを設定してください。                     ,                  ,                  ,"
        mXml画面定義.Xml売上属性 = _
          "Dummy,売上属性 :     ,0001,036,0250,0330,0036,0001,0000,00000,0000,売上属性              ,000000001,0000000000000,0000000000009,0000000001,00000000,売上属性を設定してください。                           ,                  ,                  ,"
        mXml画面定義.Xml売上ゾーン = _
          "Dummy,売上ｿﾞｰﾝ*:   ,0001,037,0250,0350,0037,0001,0013,00000,0000,売上ｿﾞｰﾝ              ,000000001,0000000000000,0000000000999,0000000003,00000000,売上ｿﾞｰﾝを設定してください。                           ,                  ,                  ,"
        mXml画面定義.Xml顧客番号 = _
          "Dummy,顧客番号 :     ,0001,031,0025,0010,0001,0001,0000,00000,0000,顧客番号              ,000000001,0000000000000,9999999999999,0000000013,00000000,顧客番号を設定してください。  ０－９９９９９９９９９９９９９        ,                  ,                  ,"
        ' Unlike the numeric rows, InitFrom is empty and InitTo is a run of z characters, with
        ' NnsMaxByte 15.
        mXml画面定義.Xml売上品番 = _
          "Dummy,売上品番 :     ,0001,032,0250,0170,0026,0001,0000,00000,0000,売上品番              ,000000001,,zzzzzzzzzzzzzzz,0000000015,00000000,売上品番を設定してください。  　　       ,                  ,                  ,"
        mXml画面定義.Xmlポイント = _
          "Dummy,ポイント :     ,0001,029,0510,0090,0015,0001,0000,00000,0000,ポイント              ,000000001,0000000000000,0000099999999,0000000008,00000000,ポイントを設定してください。  ０－９９９９９９９９             ,                  ,                  ,"
        mXml画面定義.Xml発行店舗 = _
          "Dummy,発行店舗*: 　　,0001,033,0510,0370,0099,0001,0003,00000,0000,発行店舗　　          ,000000000,0000000000000,0000000099999,0000000005,00000000,発行店舗を設定してください。　０－９９９９９　　　       ,                  ,"

        ' Check box rows are laid out as a leading label, a 0/1 flag, a caption, four numeric
        ' fields, then repeated groups of flag, two numbers and a caption; both check rows have
        ' every flag at 0.
        mXml画面定義.Xmlチェック1 = _
          "使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NoyUse  ,,,"
        mXml画面定義.Xmlチェック2 = _
          "使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"
        mXml画面定義.Xmlラジオ1 = _
          "　Use     ,1,対象範囲,025,105,963,050,1,500,021,顧客・売上 両対象,1,100,021,顧客のみ 対象,1,300,021,売上のみ 対象,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"
        mXml画面定義.Xmlラジオ2 = _
          "　使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"
        mXml画面定義.Xmlラジオ3 = _
          "　使用禁止,0,NotUse  ,000,000,000,000,0,000,000,NotUse           ,0,000,000,NotUse       ,0,000,000,NotUse    ,0,000,000,NotUse      ,0,000,000,NotUse    ,0,000,000,NotUse  ,,,"

        ' Report header rows A to D feed slots 1 to 4 of gudt帳票ヘッダー項目Data. The long tail of empty
        ' fields pads the split array beyond index 30, which the header converter reads without
        ' checking length.
        mXml画面定義.Xml帳票ヘッダーA = "Dummy,顧客番号  ,カナ氏名  ,性別      ,生年月日  ,店舗      ,備考      ,電話番号  ,郵便番号  ,住所－１      ,住所－２      ,商圏      ,DM発行    ,履歴集計    ,ﾗﾝｸ       ,,,,,,,,,,,,,,,,,,"
        mXml画面定義.Xml帳票ヘッダーB = "Dummy,          ,顧客氏名  ,結婚      ,入会日付  ,担当      ,連絡先    ,電話番号  ,郵便番号  ,連絡先住所－１,連絡先住所－２,職業      ,DM送付    ,売掛管理    ,締日      ,,,,,,,,,,,,,,,,,,"
        mXml画面定義.Xml帳票ヘッダーC = "Dummy,          ,抽出リスト,誕生月    ,          ,          ,          ,          ,          ,              ,              ,          ,集計期間  ,期間買上金額,最終来店日,,,,,,,,,,,,,,,,,,"
        mXml画面定義.Xml帳票ヘッダーD = "Dummy,          ,          ,          ,          ,          ,          ,          ,          ,              ,              ,          ,          ,            ,          ,,,,,,,,,,,,,,,,,,"

        ' This value is copied unchanged into gstrPrinterNm at the end of subXml_to_項目Data.
        mXml画面定義.Xmlプリンター = ""

        'Xmlオブジェクト->XML
        'シリアライズ処理（ XmlデータオブジェクトをXMLにする ）
        Dim writer As New StreamWriter(mstrXml画面定義_File, False, Shift_JIS)
        ' The StreamWriter was opened with append False, so an existing file is overwritten, and
        ' it encodes in Shift_JIS; Close flushes the serialized text to disk.
        serializer.Serialize(writer, mXml画面定義)
        'ファイルを閉じる
        writer.Close()
    End Sub
    ''' <summary>
    ''' Converts the current mXml画面定義 into the working tables. Each item row goes to a gudt項目Data
    ''' slot fixed by the call, not by the row's Key column, and some optional rows are checked for
    ''' Nothing before parsing.
    ''' </summary>
    Private Sub subXml_to_項目Data()

        ' Assigned before the title row is converted into slot 0.
        gudt項目Data(0).mintHome = 14
        Dim strData() As String
        ' VB Split keeps empty fields, so "Dummy,,0000" gives three elements. Field positions
        ' therefore stay aligned with the legend even when a column is blank.
        strData = Split(mXml画面定義.Xmlタイトル, ",")
        sub各項目定義変換処理(strData, 0)

        strData = Split(mXml画面定義.Xml郵便番号, ",")
        sub各項目定義変換処理(strData, 1)

        strData = Split(mXml画面定義.Xml加入店舗, ",")
        sub各項目定義変換処理(strData, 2)

        strData = Split(mXml画面定義.Xml担当者, ",")
        sub各項目定義変換処理(strData, 3)

        strData = Split(mXml画面定義.Xml地区, ",")
        sub各項目定義変換処理(strData, 4)

        strData = Split(mXml画面定義.Xmlランク, ",")
        sub各項目定義変換処理(strData, 5)

        strData = Split(mXml画面定義.Xml商圏, ",")
        sub各項目定義変換処理(strData, 6)

        strData = Split(mXml画面定義.Xml抽出リスト, ",")
        sub各項目定義変換処理(strData, 7)

        strData = Split(mXml画面定義.Xml誕生月, ",")
        sub各項目定義変換処理(strData, 8)

        ' Slots jump from 8 to 17 here; slots 9 to 16 are filled further down by the attribute and
        ' date rows.
        strData = Split(mXml画面定義.Xml自由区分1, ",")
        sub各項目定義変換処理(strData, 17)

        strData = Split(mXml画面定義.Xml自由区分2, ",")
        sub各項目定義変換処理(strData, 18)

        strData = Split(mXml画面定義.Xml自由区分3, ",")
        sub各項目定義変換処理(strData, 19)

        ' This row's Key column is 021, but it is stored in slot 20. The next two rows (Key 022,
        ' 023) likewise go to slots 21 and 22.
        strData = Split(mXml画面定義.Xml自由区分4, ",")
        sub各項目定義変換処理(strData, 20)

        strData = Split(mXml画面定義.Xml自由区分5, ",")
        sub各項目定義変換処理(strData, 21)

        strData = Split(mXml画面定義.Xml自由区分6, ",")
        sub各項目定義変換処理(strData, 22)

        strData = Split(mXml画面定義.Xml売上日付, ",")
        sub各項目定義変換処理(strData, 23)

        strData = Split(mXml画面定義.Xml売上店舗, ",")
        sub各項目定義変換処理(strData, 24)

        ' In VB, a String compared = Nothing is also true for an empty string, so a missing or
        ' blank 売上メーカー row clears slot 34's mintFlag and skips parsing.
        If mXml画面定義.Xml売上メーカー = Nothing Then
            gudt項目Data(34).mintFlag = 0
        Else
            strData = Split(mXml画面定義.Xml売上メーカー, ",")
            sub各項目定義変換処理(strData, 34)
        End If

        strData = Split(mXml画面定義.Xml売上部門, ",")
        sub各項目定義変換処理(strData, 25)

        strData = Split(mXml画面定義.Xml売上商品, ",")
        sub各項目定義変換処理(strData, 26)

        strData = Split(mXml画面定義.Xml売上金額, ",")
        sub各項目定義変換処理(strData, 27)

        strData = Split(mXml画面定義.Xml売上回数, ",")
        ' Stored in slot 30, matching its Key 030; slots 28 and 29 are filled later by ポイント and
        ' 有効日付.
        sub各項目定義変換処理(strData, 30)

        If mXml画面定義.Xml売上品番 = Nothing Then
            gudt項目Data(32).mintFlag = 0
        Else
            strData = Split(mXml画面定義.Xml売上品番, ",")
            sub各項目定義変換処理(strData, 32)
        End If

        If mXml画面定義.Xml売上PS = Nothing Then
            gudt項目Data(35).mintFlag = 0
        Else
            strData = Split(mXml画面定義.Xml売上PS, ",")
            sub各項目定義変換処理(strData, 35)
        End If
        If mXml画面定義.Xml売上属性 = Nothing Then
            gudt項目Data(36).mintFlag = 0
        Else
            strData = Split(mXml画面定義.Xml売上属性, ",")
            sub各項目定義変換処理(strData, 36)
        End If
        If mXml画面定義.Xml売上ゾーン = Nothing Then
            gudt項目Data(37).mintFlag = 0
        Else
            strData = Split(mXml画面定義.Xml売上ゾーン, ",")
            sub各項目定義変換処理(strData, 37)
        End If
        ' Unlike the optional sales rows above, an empty 顧客番号 or 発行店舗 row leaves slot 31 or 33
        ' exactly as it was, with no flag reset.
        If mXml画面定義.Xml顧客番号 = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml顧客番号, ",")
            sub各項目定義変換処理(strData, 31)
        End If
        If mXml画面定義.Xml発行店舗 = Nothing Then
        Else
            strData = Split(mXml画面定義.Xml発行店舗, ",")
            sub各項目定義変換処理(strData, 33)
        End If

        strData = Split(mXml画面定義.Xml性別, ",")
        sub各項目定義変換処理(strData, 9)

        strData = Split(mXml画面定義.Xml結婚, ",")
        sub各項目定義変換処理(strData, 10)

        strData = Split(mXml画面定義.Xml職業, ",")
        sub各項目定義変換処理(strData, 11)

        strData = Split(mXml画面定義.XmlDM発行, ",")
        sub各項目定義変換処理(strData, 12)

        strData = Split(mXml画面定義.Xml入会日付, ",")
        sub各項目定義変換処理(strData, 13)

        strData = Split(mXml画面定義.Xml有効日付, ",")
        ' 有効日付 carries the same Key 013 as 入会日付, but it is stored in slot 29 rather than 13.
        sub各項目定義変換処理(strData, 29)

        strData = Split(mXml画面定義.Xml集計期間, ",")
        sub各項目定義変換処理(strData, 14)

        strData = Split(mXml画面定義.Xml最終来店日, ",")
        sub各項目定義変換処理(strData, 15)

        strData = Split(mXml画面定義.Xml期間買上額, ",")
        sub各項目定義変換処理(strData, 16)

        strData = Split(mXml画面定義.Xmlポイント, ",")
        sub各項目定義変換処理(strData, 28)

        ' Check box rows go to their own converter, numbered 1 and 2, not into gudt項目Data.
        strData = Split(mXml画面定義.Xmlチェック1, ",")
        subチェックボックス定義変換処理(strData, 1)

        strData = Split(mXml画面定義.Xmlチェック2, ",")
        subチェックボックス定義変換処理(strData, 2)

        ' Radio rows are numbered 1 to 3 for their converter, in the same order as the Xmlラジオ
        ' properties.
        strData = Split(mXml画面定義.Xmlラジオ1, ",")
        subラジオボックス定義変換処理(strData, 1)

        strData = Split(mXml画面定義.Xmlラジオ2, ",")
        subラジオボックス定義変換処理(strData, 2)

        strData = Split(mXml画面定義.Xmlラジオ3, ",")
        subラジオボックス定義変換処理(strData, 3)

        ' Header rows A to D become header slots 1 to 4, each read from split indices 1 to 30.
        strData = Split(mXml画面定義.Xml帳票ヘッダーA, ",")
        sub帳票ヘッダー項目定義変換処理(strData, 1)

        strData = Split(mXml画面定義.Xml帳票ヘッダーB, ",")
        sub帳票ヘッダー項目定義変換処理(strData, 2)

        strData = Split(mXml画面定義.Xml帳票ヘッダーC, ",")
        sub帳票ヘッダー項目定義変換処理(strData, 3)

        strData = Split(mXml画面定義.Xml帳票ヘッダーD, ",")
        sub帳票ヘッダー項目定義変換処理(strData, 4)

        'プリンター
        gstrPrinterNm = mXml画面定義.Xmlプリンター

        'コマンドキー
        strData = Split(mstrCommand, ",")
        ' mstrCommand is split the same way; an empty or Nothing string yields a one-element array
        ' holding "".
        subCommand項目定義変換処理(strData)
    End Sub
    ''' <summary>
    ''' Copies up to five command strings into gudtCommandData, shifting each split index up by one,
    ''' so strData(0) lands in entry 1. For example, "A,B,C" sets entries 1 to 3 and leaves 4 and 5
    ''' as they were.
    ''' </summary>
    Private Sub subCommand項目定義変換処理(ByVal strData() As String)
        Dim i As Integer
        ' Looping to the array's own upper bound means a shorter list never indexes past its end;
        ' any element beyond index 4 matches no Case and is ignored.
        For i = 0 To strData.GetUpperBound(0)
            Select Case i
                Case 0
                    gudtCommandData(1).mstrCommand = strData(0)
                Case 1
                    gudtCommandData(2).mstrCommand = strData(1)
                Case 2
                    gudtCommandData(3).mstrCommand = strData(2)
                Case 3
                    gudtCommandData(4).mstrCommand = strData(3)
                Case 4
                    gudtCommandData(5).mstrCommand = strData(4)
            End Select
        Next

    End Sub
    ''' <summary>
    ''' Copies split fields 1 to 30 of one header row into the 30 header names of the chosen slot;
    ''' field 0 (Dummy) is skipped. The array must have at least 31 elements, or the first missing
    ''' index throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub sub帳票ヘッダー項目定義変換処理(ByVal strData() As String,
                                      ByVal intI As Integer)

        ' intI is the header slot 1 to 4 passed from subXml_to_項目Data.
        With gudt帳票ヘッダー項目Data(intI)
            .mstrHeaderNm1 = strData(1)
            .mstrHeaderNm2 = strData(2)
            .mstrHeaderNm3 = strData(3)
            .mstrHeaderNm4 = strData(4)
            .mstrHeaderNm5 = strData(5)
            .mstrHeaderNm6 = strData(6)
            .mstrHeaderNm7 = strData(7)
            .mstrHeaderNm8 = strData(8)
            .mstrHeaderNm9 = strData(9)
            .mstrHeaderNm10 = strData(10)
            .mstrHeaderNm11 = strData(11)
            .mstrHeaderNm12 = strData(12)
            .mstrHeaderNm13 = strData(13)
            .mstrHeaderNm14 = strData(14)
            .mstrHeaderNm15 = strData(15)
            .mstrHeaderNm16 = strData(16)
            .mstrHeaderNm17 = strData(17)
            .mstrHeaderNm18 = strData(18)
            .mstrHeaderNm19 = strData(19)
            .mstrHeaderNm20 = strData(20)
            .mstrHeaderNm21 = strData(21)
            .mstrHeaderNm22 = strData(22)
            .mstrHeaderNm23 = strData(23)
            .mstrHeaderNm24 = strData(24)
            .mstrHeaderNm25 = strData(25)
            .mstrHeaderNm26 = strData(26)
            .mstrHeaderNm27 = strData(27)
            .mstrHeaderNm28 = strData(28)
            .mstrHeaderNm29 = strData(29)
            .mstrHeaderNm30 = strData(30)

        End With
    End Sub
End Class
