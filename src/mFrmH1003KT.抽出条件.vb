' Copies the extraction-condition text boxes on the form into the From/To range fields of
' mudt抽出条件, one block per search item. Each block is gated by the matching gudt項目Data entry:
' mintFlag = 1 enables the item, and mintToTxtFlag = 1 means its separate To box is read;
' otherwise the From box supplies both ends. Text is converted with CLng, after stripping "-" from
' the postal code and "/" from date-style items, so every enabled condition becomes a pair of Long
' values. Indices 23 to 27 and 30 are never read here.
Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Call this only after gudt項目Data is filled and every enabled box holds numeric text. Each
    ''' enabled block calls CLng directly, so an empty or non-numeric box raises
    ''' InvalidCastException and a value beyond the Long range raises OverflowException. Either
    ''' exception stops the method, leaving the earlier items already written. Items whose mintFlag
    ''' is not 1 are not touched, so values from an earlier call stay in mudt抽出条件.
    ''' </summary>
    Private Sub sub抽出条件_顧客_Set()

        ' The index used in each block fixes which text boxes feed which field; index 1 pairs with
        ' the postal code boxes.
        If gudt項目Data(1).mintFlag = 1 Then

            ' When mintToTxtFlag is 1 the item is a range; otherwise it is an exact match, stored
            ' as a range whose From and To are equal.
            If gudt項目Data(1).mintToTxtFlag = 1 Then
                ' Hyphens are removed before conversion, so "123-4567" becomes 1234567. CLng drops
                ' a leading zero, so "012-3456" becomes 123456. Nothing here checks that From is
                ' not greater than To.
                mudt抽出条件.郵便番号.FromData = CLng(Replace(txt郵便番号F.Text, "-", ""))
                mudt抽出条件.郵便番号.ToData = CLng(Replace(txt郵便番号T.Text, "-", ""))
            Else
                ' Only the From box is read in this branch, so any text left in the To box is
                ' ignored and both ends get the same number.
                mudt抽出条件.郵便番号.FromData = CLng(Replace(txt郵便番号F.Text, "-", ""))
                mudt抽出条件.郵便番号.ToData = CLng(Replace(txt郵便番号F.Text, "-", ""))
            End If

        End If

        If gudt項目Data(2).mintFlag = 1 Then

            If gudt項目Data(2).mintToTxtFlag = 1 Then
                ' Codes are converted as plain integers, so "007" and "7" give the same condition
                ' value 7.
                mudt抽出条件.加入店舗.FromData = CLng(txt加入店舗F.Text)
                mudt抽出条件.加入店舗.ToData = CLng(txt加入店舗T.Text)
            Else
                mudt抽出条件.加入店舗.FromData = CLng(txt加入店舗F.Text)
                mudt抽出条件.加入店舗.ToData = CLng(txt加入店舗F.Text)
            End If

        End If

        If gudt項目Data(3).mintFlag = 1 Then

            If gudt項目Data(3).mintToTxtFlag = 1 Then
                mudt抽出条件.担当者.FromData = CLng(txt担当者F.Text)
                mudt抽出条件.担当者.ToData = CLng(txt担当者T.Text)
            Else
                mudt抽出条件.担当者.FromData = CLng(txt担当者F.Text)
                mudt抽出条件.担当者.ToData = CLng(txt担当者F.Text)
            End If

        End If

        If gudt項目Data(4).mintFlag = 1 Then

            If gudt項目Data(4).mintToTxtFlag = 1 Then
                ' Area follows the same range-or-single pattern; the To box matters only when
                ' mintToTxtFlag is 1.
                mudt抽出条件.地区.FromData = CLng(txt地区F.Text)
                mudt抽出条件.地区.ToData = CLng(txt地区T.Text)
            Else
                mudt抽出条件.地区.FromData = CLng(txt地区F.Text)
                mudt抽出条件.地区.ToData = CLng(txt地区F.Text)
            End If

        End If

        If gudt項目Data(5).mintFlag = 1 Then

            If gudt項目Data(5).mintToTxtFlag = 1 Then
                mudt抽出条件.ランク.FromData = CLng(txtランクF.Text)
                mudt抽出条件.ランク.ToData = CLng(txtランクT.Text)
            Else
                mudt抽出条件.ランク.FromData = CLng(txtランクF.Text)
                mudt抽出条件.ランク.ToData = CLng(txtランクF.Text)
            End If

        End If

        If gudt項目Data(6).mintFlag = 1 Then

            If gudt項目Data(6).mintToTxtFlag = 1 Then
                mudt抽出条件.商圏.FromData = CLng(txt商圏F.Text)
                mudt抽出条件.商圏.ToData = CLng(txt商圏T.Text)
            Else
                mudt抽出条件.商圏.FromData = CLng(txt商圏F.Text)
                mudt抽出条件.商圏.ToData = CLng(txt商圏F.Text)
            End If

        End If

        If gudt項目Data(7).mintFlag = 1 Then

            If gudt項目Data(7).mintToTxtFlag = 1 Then
                ' The extraction list condition is numeric like the others, so a non-numeric entry
                ' fails at CLng rather than being skipped.
                mudt抽出条件.抽出リスト.FromData = CLng(txt抽出リストF.Text)
                mudt抽出条件.抽出リスト.ToData = CLng(txt抽出リストT.Text)
            Else
                mudt抽出条件.抽出リスト.FromData = CLng(txt抽出リストF.Text)
                mudt抽出条件.抽出リスト.ToData = CLng(txt抽出リストF.Text)
            End If

        End If

        If gudt項目Data(8).mintFlag = 1 Then

            If gudt項目Data(8).mintToTxtFlag = 1 Then
                ' A birth month range such as From 3, To 5 is stored as 3 and 5. With a single
                ' box, 4 is stored as 4 and 4.
                mudt抽出条件.誕生月.FromData = CLng(txt誕生月F.Text)
                mudt抽出条件.誕生月.ToData = CLng(txt誕生月T.Text)
            Else
                mudt抽出条件.誕生月.FromData = CLng(txt誕生月F.Text)
                mudt抽出条件.誕生月.ToData = CLng(txt誕生月F.Text)
            End If

        End If

        If gudt項目Data(9).mintFlag = 1 Then

            If gudt項目Data(9).mintToTxtFlag = 1 Then
                ' Gender, marriage, occupation and DM flags are stored as numeric codes, not text.
                mudt抽出条件.性別.FromData = CLng(txt性別F.Text)
                mudt抽出条件.性別.ToData = CLng(txt性別T.Text)
            Else
                mudt抽出条件.性別.FromData = CLng(txt性別F.Text)
                mudt抽出条件.性別.ToData = CLng(txt性別F.Text)
            End If

        End If

        If gudt項目Data(10).mintFlag = 1 Then

            If gudt項目Data(10).mintToTxtFlag = 1 Then
                mudt抽出条件.結婚.FromData = CLng(txt結婚F.Text)
                mudt抽出条件.結婚.ToData = CLng(txt結婚T.Text)
            Else
                mudt抽出条件.結婚.FromData = CLng(txt結婚F.Text)
                mudt抽出条件.結婚.ToData = CLng(txt結婚F.Text)
            End If

        End If

        If gudt項目Data(11).mintFlag = 1 Then

            If gudt項目Data(11).mintToTxtFlag = 1 Then
                mudt抽出条件.職業.FromData = CLng(txt職業F.Text)
                mudt抽出条件.職業.ToData = CLng(txt職業T.Text)
            Else
                mudt抽出条件.職業.FromData = CLng(txt職業F.Text)
                mudt抽出条件.職業.ToData = CLng(txt職業F.Text)
            End If

        End If

        If gudt項目Data(12).mintFlag = 1 Then

            If gudt項目Data(12).mintToTxtFlag = 1 Then
                mudt抽出条件.DM発行.FromData = CLng(txtDM発行F.Text)
                mudt抽出条件.DM発行.ToData = CLng(txtDM発行T.Text)
            Else
                mudt抽出条件.DM発行.FromData = CLng(txtDM発行F.Text)
                mudt抽出条件.DM発行.ToData = CLng(txtDM発行F.Text)
            End If

        End If

        If gudt項目Data(13).mintFlag = 1 Then

            If gudt項目Data(13).mintToTxtFlag = 1 Then
                ' Slashes are stripped so the entry becomes one integer; a zero-padded yyyy/mm/dd
                ' entry yields an 8-digit number. These numbers sort in calendar order only when
                ' every part is zero-padded, because an unpadded month or day shortens the number.
                mudt抽出条件.入会日付.FromData = CLng(Replace(txt入会日付F.Text, "/", ""))
                mudt抽出条件.入会日付.ToData = CLng(Replace(txt入会日付T.Text, "/", ""))
            Else
                mudt抽出条件.入会日付.FromData = CLng(Replace(txt入会日付F.Text, "/", ""))
                mudt抽出条件.入会日付.ToData = CLng(Replace(txt入会日付F.Text, "/", ""))
            End If

        End If

        If gudt項目Data(14).mintFlag = 1 Then

            If gudt項目Data(14).mintToTxtFlag = 1 Then
                ' The aggregation period uses the same slash-stripping conversion as the join
                ' date.
                mudt抽出条件.集計期間.FromData = CLng(Replace(txt集計期間F.Text, "/", ""))
                mudt抽出条件.集計期間.ToData = CLng(Replace(txt集計期間T.Text, "/", ""))
            Else
                mudt抽出条件.集計期間.FromData = CLng(Replace(txt集計期間F.Text, "/", ""))
                mudt抽出条件.集計期間.ToData = CLng(Replace(txt集計期間F.Text, "/", ""))
            End If

        End If

        If gudt項目Data(15).mintFlag = 1 Then

            If gudt項目Data(15).mintToTxtFlag = 1 Then
                ' The last-visit date is converted the same way, so the same zero-padding rule
                ' applies to its range comparison.
                mudt抽出条件.最終来店日.FromData = CLng(Replace(txt最終来店日F.Text, "/", ""))
                mudt抽出条件.最終来店日.ToData = CLng(Replace(txt最終来店日T.Text, "/", ""))
            Else
                mudt抽出条件.最終来店日.FromData = CLng(Replace(txt最終来店日F.Text, "/", ""))
                mudt抽出条件.最終来店日.ToData = CLng(Replace(txt最終来店日F.Text, "/", ""))
            End If

        End If

        If gudt項目Data(16).mintFlag = 1 Then

            If gudt項目Data(16).mintToTxtFlag = 1 Then
                ' CLng rounds fractional text to the nearest even integer on a tie, so "1500.5" is
                ' stored as 1500 and "1501.5" as 1502.
                mudt抽出条件.期間買上額.FromData = CLng(txt期間買上額F.Text)
                mudt抽出条件.期間買上額.ToData = CLng(txt期間買上額T.Text)
            Else
                mudt抽出条件.期間買上額.FromData = CLng(txt期間買上額F.Text)
                mudt抽出条件.期間買上額.ToData = CLng(txt期間買上額F.Text)
            End If

        End If


        If gudt項目Data(17).mintFlag = 1 Then

            If gudt項目Data(17).mintToTxtFlag = 1 Then
                ' The six free classification items use indices 17 to 22, each with its own F/T
                ' box pair and the same conversion.
                mudt抽出条件.自由区分1.FromData = CLng(txt自由区分1F.Text)
                mudt抽出条件.自由区分1.ToData = CLng(txt自由区分1T.Text)
            Else
                mudt抽出条件.自由区分1.FromData = CLng(txt自由区分1F.Text)
                mudt抽出条件.自由区分1.ToData = CLng(txt自由区分1F.Text)
            End If

        End If

        If gudt項目Data(18).mintFlag = 1 Then

            If gudt項目Data(18).mintToTxtFlag = 1 Then
                mudt抽出条件.自由区分2.FromData = CLng(txt自由区分2F.Text)
                mudt抽出条件.自由区分2.ToData = CLng(txt自由区分2T.Text)
            Else
                mudt抽出条件.自由区分2.FromData = CLng(txt自由区分2F.Text)
                mudt抽出条件.自由区分2.ToData = CLng(txt自由区分2F.Text)
            End If

        End If


        If gudt項目Data(19).mintFlag = 1 Then

            If gudt項目Data(19).mintToTxtFlag = 1 Then
                mudt抽出条件.自由区分3.FromData = CLng(txt自由区分3F.Text)
                mudt抽出条件.自由区分3.ToData = CLng(txt自由区分3T.Text)
            Else
                mudt抽出条件.自由区分3.FromData = CLng(txt自由区分3F.Text)
                mudt抽出条件.自由区分3.ToData = CLng(txt自由区分3F.Text)
            End If

        End If

        If gudt項目Data(20).mintFlag = 1 Then

            If gudt項目Data(20).mintToTxtFlag = 1 Then
                mudt抽出条件.自由区分4.FromData = CLng(txt自由区分4F.Text)
                mudt抽出条件.自由区分4.ToData = CLng(txt自由区分4T.Text)
            Else
                mudt抽出条件.自由区分4.FromData = CLng(txt自由区分4F.Text)
                mudt抽出条件.自由区分4.ToData = CLng(txt自由区分4F.Text)
            End If

        End If

        If gudt項目Data(21).mintFlag = 1 Then

            If gudt項目Data(21).mintToTxtFlag = 1 Then
                mudt抽出条件.自由区分5.FromData = CLng(txt自由区分5F.Text)
                mudt抽出条件.自由区分5.ToData = CLng(txt自由区分5T.Text)
            Else
                mudt抽出条件.自由区分5.FromData = CLng(txt自由区分5F.Text)
                mudt抽出条件.自由区分5.ToData = CLng(txt自由区分5F.Text)
            End If

        End If

        If gudt項目Data(22).mintFlag = 1 Then

            If gudt項目Data(22).mintToTxtFlag = 1 Then
                mudt抽出条件.自由区分6.FromData = CLng(txt自由区分6F.Text)
                mudt抽出条件.自由区分6.ToData = CLng(txt自由区分6T.Text)
            Else
                mudt抽出条件.自由区分6.FromData = CLng(txt自由区分6F.Text)
                mudt抽出条件.自由区分6.ToData = CLng(txt自由区分6F.Text)
            End If

        End If

        ' Indices 23 to 27 are skipped, so the fields for those items are not changed by this
        ' method.
        If gudt項目Data(28).mintFlag = 1 Then

            If gudt項目Data(28).mintToTxtFlag = 1 Then
                ' Points are read as whole numbers; a fractional entry is rounded by CLng as in
                ' the purchase amount block.
                mudt抽出条件.ポイント.FromData = CLng(txtポイントF.Text)
                mudt抽出条件.ポイント.ToData = CLng(txtポイントT.Text)
            Else
                mudt抽出条件.ポイント.FromData = CLng(txtポイントF.Text)
                mudt抽出条件.ポイント.ToData = CLng(txtポイントF.Text)
            End If

        End If

        If gudt項目Data(29).mintFlag = 1 Then

            If gudt項目Data(29).mintToTxtFlag = 1 Then
                ' The valid date uses the same slash stripping as the other date items, giving an
                ' 8-digit value for a padded yyyy/mm/dd entry.
                mudt抽出条件.有効日付.FromData = CLng(Replace(txt有効日付F.Text, "/", ""))
                mudt抽出条件.有効日付.ToData = CLng(Replace(txt有効日付T.Text, "/", ""))
            Else
                mudt抽出条件.有効日付.FromData = CLng(Replace(txt有効日付F.Text, "/", ""))
                mudt抽出条件.有効日付.ToData = CLng(Replace(txt有効日付F.Text, "/", ""))
            End If

        End If



        ' Index 30 is skipped, and index 31 maps to the customer number boxes txt顧客F and txt顧客T.
        If gudt項目Data(31).mintFlag = 1 Then

            If gudt項目Data(31).mintToTxtFlag = 1 Then
                ' Customer numbers longer than the Long range overflow at CLng instead of being
                ' truncated.
                mudt抽出条件.顧客番号.FromData = CLng(txt顧客F.Text)
                mudt抽出条件.顧客番号.ToData = CLng(txt顧客T.Text)
            Else
                mudt抽出条件.顧客番号.FromData = CLng(txt顧客F.Text)
                mudt抽出条件.顧客番号.ToData = CLng(txt顧客F.Text)
            End If

        End If

    End Sub


End Class
