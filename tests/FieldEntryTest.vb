Imports System.IO
Imports frmMASTER_GET

Public Class FieldEntryTest

    ''' <summary>
    ''' The message expected whenever a range's From is above its To.
    ''' </summary>
    Private Const Msg16 As String = "範囲の指定が正しくありません。（開始＞終了）"

    ''' <summary>
    ''' Range boxes are checked when focus leaves them. 地区 3 to 1 shows Msg16 and puts focus back on
    ''' the To box. An empty To is then filled with 99999, which clears the message, and the From
    ''' box shows district 3's name, 東地区.
    ''' </summary>
    <Fact>
    Public Sub LeavingRange_EmptyTakesDefault_FromAboveToShowsMessage16_ValidRangeClears()
        Using d As New FormDriver()
            d.TypeRange("地区", "3", "1")
            d.FocusOn("txt郵便番号F")
            Assert.Equal(Msg16, d.Keys.mcntFPstrMsg)
            Assert.Same(d.Ctl(Of Control)("txt地区T"), d.Form.ActiveControl)

            d.Type("txt地区T", "")
            d.FocusOn("txt郵便番号F")
            Assert.Equal("99999", d.Ctl(Of TextBox)("txt地区T").Text)
            Assert.Equal("", d.Keys.mcntFPstrMsg)
            Assert.Equal("東地区", d.Ctl(Of Label)("lbl地区F").Text)
        End Using
    End Sub

    ''' <summary>
    ''' Enter in a From box copies its code and name into the matching To box: 2 and 賃貸 for 自由区分5.
    ''' Typing 1 into To then makes the range 2 to 1, which gives Msg16.
    ''' </summary>
    <Fact>
    Public Sub EnterInFrom_CopiesCodeAndNameToTo_FreeCategory5LikeItsTwins()
        Using d As New FormDriver()
            d.Type("txt自由区分5F", "2")
            d.KeyDownOn("txt自由区分5F", Keys.Enter)
            d.FocusOn("txt自由区分6F")
            Assert.Equal("2", d.Ctl(Of TextBox)("txt自由区分5T").Text)
            Assert.Equal("賃貸", d.Ctl(Of Label)("lbl自由区分5T").Text)

            d.Type("txt自由区分5T", "1")
            d.FocusOn("txt自由区分6F")
            Assert.Equal(Msg16, d.Keys.mcntFPstrMsg)
        End Using
    End Sub

    ''' <summary>
    ''' Each code box looks up its master when focus leaves it. Postcode 1000001 is redisplayed as
    ''' 100-0001, three digits, a hyphen and four digits. gstrFreeCodeName(0) holds 自由区分1's caption,
    ''' 会員種別. The sales boxes are filled only after 売上のみ is checked. The product is looked up by its
    ''' 13-digit code.
    ''' </summary>
    <Fact>
    Public Sub NamesUnderBoxes_ComeFromTheMasters()
        Using d As New FormDriver()
            d.Type("txt郵便番号F", "1000001")
            d.Type("txt担当者F", "2")
            d.Type("txt加入店舗F", "3")
            d.Type("txt自由区分1F", "3")
            d.Type("txt発行店舗", "1")
            d.FocusOn("txt顧客F")
            Assert.Equal("100-0001", d.Ctl(Of TextBox)("txt郵便番号F").Text)
            Assert.Equal("ﾄｳｷｮｳﾄ ﾁﾖﾀﾞｸ ﾁﾖﾀﾞ", d.Ctl(Of Label)("lbl郵便番号F").Text)
            Assert.Equal("佐藤　花子", d.Ctl(Of Label)("lbl担当者F").Text)
            Dim storeName As Label = d.Ctl(Of Label)("lbl加入店舗F")
            Assert.Equal("郊外店", storeName.Text)
            ' The store name is drawn to a bitmap, and at least one pixel must be in the label's
            ' ForeColor, so the name is really painted and not just present in Text.
            Using drawn As New Bitmap(storeName.Width, storeName.Height)
                storeName.DrawToBitmap(drawn, New Rectangle(Point.Empty, storeName.Size))
                Assert.True(Enumerable.Range(0, drawn.Width * drawn.Height).Any(
                    Function(i) drawn.GetPixel(i Mod drawn.Width, i \ drawn.Width).ToArgb() = storeName.ForeColor.ToArgb()))
            End Using
            Assert.Equal("プラチナ", d.Ctl(Of Label)("lbl自由区分1F").Text)
            Assert.Equal("本店", d.Ctl(Of Label)("lbl発行店舗名").Text)
            Assert.Equal("会員種別", gstrFreeCodeName(0))

            d.Ctl(Of RadioButton)("rbn売上のみ").Checked = True
            FormDriver.Pump()
            d.Type("txt売上店舗F", "2")
            d.Type("txt売上部門F", "30")
            d.Type("txt売上メーカーF", "200")
            d.Type("txt売上商品F", "4901234567890")
            d.Type("txt売上品番F", "C-300")
            d.Type("txt売上ゾーンF", "2")
            d.FocusOn("txt売上日付F")
            Assert.Equal("駅前店", d.Ctl(Of Label)("lbl売上店舗F").Text)
            Assert.Equal("婦人服", d.Ctl(Of Label)("lbl売上部門F").Text)
            Assert.Equal("東京衣料", d.Ctl(Of Label)("lbl売上メーカーF").Text)
            Assert.Equal("りんご", d.Ctl(Of Label)("lbl売上商品F").Text)
            Assert.Equal("ノートＡ５", d.Ctl(Of Label)("lbl売上品番F").Text)
            Assert.Equal("衣料", d.Ctl(Of Label)("lbl売上ゾーンF").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ComboPick_FillsCodeAndName_AndToWhereCopyFlagIsOn()
        Using d As New FormDriver()
            Dim combo As ComboBox = d.Ctl(Of ComboBox)("cbo地区F")
            Assert.Equal(3, combo.Items.Count)
            combo.SelectedIndex = 2
            ' Setting SelectedIndex in code does not raise SelectionChangeCommitted in WinForms,
            ' so the handler is raised directly. Picking the third district fills From with 3 and
            ' its name and copies the code into txt地区T, while cbo地区T stays at index 0.
            FormDriver.Raise(combo, "OnSelectionChangeCommitted", EventArgs.Empty)
            Assert.Equal("3", d.Ctl(Of TextBox)("txt地区F").Text)
            Assert.Equal("東地区", d.Ctl(Of Label)("lbl地区F").Text)
            Assert.Equal("3", d.Ctl(Of TextBox)("txt地区T").Text)
            Assert.Equal(0, d.Ctl(Of ComboBox)("cbo地区T").SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub HomeOpensPicker_PickFillsBoxAndName_CancelLeavesIt()
        Using d As New FormDriver()
            Dim listed As New List(Of String)
            ' The picker handler lists every store as code:name and then picks one. It must be
            ' registered before Home is pressed, because the picker opens modally inside the key
            ' handling.
            FormDriver.WhenDialog(Of mfrmMASTER_GET)(
                Sub(p)
                    For Each item As ListViewItem In p.lvwList.Items
                        listed.Add(item.Text & ":" & item.SubItems(1).Text)
                    Next
                    FormDriver.Pick(p, 2)
                End Sub)
            d.KeyDownOn("txt加入店舗F", Keys.Home)
            Assert.Equal({"1:本店", "2:駅前店", "3:郊外店"}, listed.ToArray())
            Assert.Equal("2", d.Ctl(Of TextBox)("txt加入店舗F").Text)
            Assert.Equal("駅前店", d.Ctl(Of Label)("lbl加入店舗F").Text)

            FormDriver.WhenDialog(Of mfrmMASTER_GET)(Sub(p) FormDriver.Pick(p, 2))
            d.KeyDownOn("txt発行店舗", Keys.Home)
            Assert.Equal("駅前店", d.Ctl(Of Label)("lbl発行店舗名").Text)
            ' Picking for txt発行店舗 fills lbl発行店舗名, while lbl発行店舗, the caption, keeps its text.
            Assert.Equal("発行店舗*:", d.Ctl(Of Label)("lbl発行店舗").Text.Trim())

            FormDriver.WhenDialog(Of mfrmMASTER_GET)(Sub(p) FormDriver.ClickButton(p, "btnCancel"))
            ' Cancel in the picker leaves txt地区T at its default of 99999 and its name label empty.
            d.DoubleClickOn("txt地区T")
            Assert.Equal("99999", d.Ctl(Of TextBox)("txt地区T").Text)
            Assert.Equal("", d.Ctl(Of Label)("lbl地区T").Text)
        End Using
    End Sub

    <Fact>
    Public Sub DateField_OpensCalendar_ChosenDateWrittenAsYyyyMmDd()
        Using d As New FormDriver()
            ' Double-clicking a date box opens the calendar. The chosen date is written as
            ' yyyy/MM/dd, and 5 March 2024 becomes 2024/03/05.
            FormDriver.WhenDialog(Of FrmMCalender.mFrmMCalender)(
                Sub(c)
                    c.mclMCalender1.SetDate(New Date(2024, 3, 5))
                    FormDriver.ClickButton(c, "btnOK")
                End Sub)
            d.DoubleClickOn("txt入会日付F")
            Assert.Equal("2024/03/05", d.Ctl(Of TextBox)("txt入会日付F").Text)

            ' Text that is no yyyy/MM/dd date opens the calendar on the start date.
            FormDriver.WhenDialog(Of FrmMCalender.mFrmMCalender)(Sub(c) FormDriver.ClickButton(c, "btnOK"))
            d.Type("txt入会日付F", "2024-03-05")
            d.DoubleClickOn("txt入会日付F")
            ' gintSTART_Date is an integer yyyymmdd, so Format with 0000/00/00 turns, for example,
            ' 20240305 into 2024/03/05. That is where the calendar starts when the box text is not
            ' a yyyy/MM/dd date.
            Assert.Equal(Format(gintSTART_Date, "0000/00/00"), d.Ctl(Of TextBox)("txt入会日付F").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ShiftF1_PicksStaffWithPassword_RightPasswordChangesStaff()
        Using d As New FormDriver()
            ' The handlers are nested in the order the dialogs open. The password handler is
            ' registered inside the picker handler just before the pick, so it is waiting when the
            ' password dialog appears. Staff 2 with password 1234 becomes the current staff, shown
            ' in header slots 8 and 9 with level 5.
            FormDriver.WhenDialog(Of mfrmMASTER_GET)(
                Sub(p)
                    FormDriver.WhenDialog(Of FrmPassWord.mFrmPassWord)(
                        Sub(w)
                            w.txtPassWord.Text = "1234"
                            FormDriver.ClickButton(w, "btnOK")
                        End Sub)
                    FormDriver.Pick(p, 2)
                End Sub)
            d.PressKey(13)
            Assert.Equal("2", d.Header.mcntHP_NAME(8))
            Assert.Equal("佐藤　花子", d.Header.mcntHP_NAME(9))
            Assert.Equal(2L, glngIni担当者)
            Assert.Equal(5, gintIni担当Level)
        End Using
    End Sub

    <Fact>
    Public Sub WrongPassword_ShowsMessage32_AndThePickerAgain()
        Using d As New FormDriver()
            Dim message As String = Nothing
            Dim pickerAgain As Boolean = False
            ' After a wrong password (1111) the message handler catches パスワードが違います。 and registers
            ' a handler for the picker that opens again. Cancelling that second picker keeps staff
            ' 1, the staff set at start.
            FormDriver.WhenDialog(Of mfrmMASTER_GET)(
                Sub(p)
                    FormDriver.WhenDialog(Of FrmPassWord.mFrmPassWord)(
                        Sub(w)
                            FormDriver.WhenMessage(
                                Sub(text)
                                    message = text
                                    FormDriver.WhenDialog(Of mfrmMASTER_GET)(
                                        Sub(again)
                                            pickerAgain = True
                                            FormDriver.ClickButton(again, "btnCancel")
                                        End Sub)
                                End Sub)
                            w.txtPassWord.Text = "1111"
                            FormDriver.ClickButton(w, "btnOK")
                        End Sub)
                    FormDriver.Pick(p, 2)
                End Sub)
            d.PressKey(13)
            Assert.Equal("パスワードが違います。", message)
            Assert.True(pickerAgain)
            Assert.Equal(1L, glngIni担当者)
        End Using
    End Sub

    <Fact>
    Public Sub UnknownStaffAtStart_Shows担当者未登録_AndThePicker()
        Dim seen As String = Nothing
        FormDriver.WhenDialog(Of mfrmMASTER_GET)(
            Sub(p)
                Dim main As mFrmH1003KT = Application.OpenForms.OfType(Of mFrmH1003KT)().First()
                seen = p.mintInMaster & " " & DirectCast(main.Controls.Find("CntHP", True)(0), cntHaedPanel.cntHeadPanel).mcntHP_NAME(9)
                FormDriver.Pick(p, 3)
            End Sub)
        Using d As New FormDriver(settingsStaff:=99)
            Assert.Equal("14 担当者未登録", seen)
            Assert.Equal("3", d.Header.mcntHP_NAME(8))
            Assert.Equal("鈴木　一郎", d.Header.mcntHP_NAME(9))
        End Using
    End Sub

End Class
