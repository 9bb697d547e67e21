Imports System.IO
Imports Oracle.DataAccess.Client

Public Class ExtractionTest

    ''' <summary>
    ''' With no criteria, F11 is expected to extract seven customers, 1001 to 1008 but not 1006, and
    ''' then enable F12 and F6. After F3 has cleared the set, 地区 2–2 and 性別 2–2 narrow the result to
    ''' 1002 and 1008.
    ''' </summary>
    <Fact>
    Public Sub F11_CustomersOnly_LatestCardOfTheCompany_ByCustomerCriteria()
        Using d As New FormDriver()
            d.PressKey(11)
            Assert.Equal({1001L, 1002L, 1003L, 1004L, 1005L, 1007L, 1008L}, FormDriver.Extracted())
            Assert.Equal("7", d.Ctl(Of Label)("lbl抽出顧客").Text)
            Assert.Equal("抽出終了しました。", d.Keys.mcntFPstrMsg)
            Assert.True(d.Keys.mcntFPintF_FUNC(12))
            Assert.True(d.Keys.mcntFPintF_FUNC(6))

            d.PressKey(3)
            d.TypeRange("地区", "2", "2")
            d.TypeRange("性別", "2", "2")
            ' Moving focus off the last range box runs that box's leave check, which
            ' FieldEntryTest shows catches a From above To, before F11 reads the criteria.
            d.FocusOn("txt顧客F")
            d.PressKey(11)
            Assert.Equal({1002L, 1008L}, FormDriver.Extracted())
        End Using
    End Sub

    ''' <summary>
    ''' With 売上のみ checked, only sales criteria apply. Department 30 gives 1001, 1005 and 1007. After
    ''' F3, 売上金額 from 5000 and 売上回数 from 2 together leave only 1005.
    ''' </summary>
    <Fact>
    Public Sub F11_SalesOnly_ByDepartment_ThenHavingOnAmountAndVisits()
        Using d As New FormDriver()
            d.Ctl(Of RadioButton)("rbn売上のみ").Checked = True
            ' Pump lets the radio button's CheckedChanged handling run before the sales boxes are
            ' typed into.
            FormDriver.Pump()
            d.TypeRange("売上部門", "30", "30")
            d.FocusOn("txt売上日付F")
            d.PressKey(11)
            Assert.Equal({1001L, 1005L, 1007L}, FormDriver.Extracted())

            d.PressKey(3)
            ' 売上のみ is checked again after F3, so the second extraction does not depend on which
            ' mode F3 leaves selected.
            d.Ctl(Of RadioButton)("rbn売上のみ").Checked = True
            FormDriver.Pump()
            d.Type("txt売上金額F", "5000")
            d.Type("txt売上回数F", "2")
            d.FocusOn("txt売上日付F")
            d.PressKey(11)
            Assert.Equal({1005L}, FormDriver.Extracted())
        End Using
    End Sub

    ''' <summary>Customer 1009 has one row, with the CCD of 1005's older row (性別 1; 1005's latest has 3).</summary>
    <Fact>
    Public Sub F11_CustomersOnlyAndBoth_ReadEachCustomersOwnLatestRow()
        ' Customer 1009 is added only for this test and removed in Finally, so the shared seed
        ' data that the other tests expect stays as it was.
        Using d As New FormDriver()
            Using insert As New OracleCommand("INSERT INTO KMF (KAISYA, CD, CCD) VALUES (1, 1009, @ccd)", gcnnMate)
                insert.Parameters.AddWithValue("@ccd", 10051L)
                insert.ExecuteNonQuery()
            End Using
            Try
                d.TypeRange("性別", "1", "1")
                d.FocusOn("txt顧客F")
                d.PressKey(11)
                ' Neither 1009 nor 1005 is expected. 1005's older row with card code 10051 has 性別
                ' 1, but its latest row has 3. 1009's only row was inserted without a 性別. The
                ' criterion therefore has to be read from each customer's own latest row, not from
                ' any row that shares a card code.
                Assert.Equal({1001L, 1003L, 1007L}, FormDriver.Extracted())

                d.PressKey(3)
                d.Ctl(Of RadioButton)("rbn全対象").Checked = True
                FormDriver.Pump()
                d.TypeRange("性別", "1", "1")
                d.FocusOn("txt顧客F")
                d.Ctl(Of TabControl)("Tab選択").SelectedIndex = 1
                FormDriver.Pump()
                d.TypeRange("売上ゾーン", "1", "1")
                d.FocusOn("txt売上日付F")
                d.PressKey(11)
                ' 全対象 needs both sides to match. The customer side gives {1001, 1003, 1007} and
                ' sales zone 1 gives {1001, 1002, 1005}, so their intersection, 1001, is expected.
                Assert.Equal({1001L}, FormDriver.Extracted())          ' ゾーン 1: 1001 1002 1005
            Finally
                Using delete As New OracleCommand("DELETE FROM KMF WHERE CD = 1009", gcnnMate)
                    delete.ExecuteNonQuery()
                End Using
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Each F11 adds to the set. The second F11 (性別 1–2, 地区 2) finds no customer that is not
    ''' already in the set. The third (地区 3) adds 1003 and 1007, and only those two carry NEW = 1.
    ''' F6 then removes just those two, and F3 empties the set and resets the boxes.
    ''' </summary>
    <Fact>
    Public Sub SecondF11_AddsOnlyNewCustomers_F6RemovesThem_F3ClearsAll()
        Using d As New FormDriver()
            d.TypeRange("性別", "2", "2")
            d.FocusOn("txt顧客F")
            d.PressKey(11)
            Assert.Equal({1002L, 1004L, 1008L}, FormDriver.Extracted())

            d.TypeRange("性別", "1", "2")
            d.TypeRange("地区", "2", "2")
            d.FocusOn("txt顧客F")
            d.PressKey(11)
            Assert.Equal({1002L, 1004L, 1008L}, FormDriver.Extracted())
            d.TypeRange("地区", "3", "3")
            d.FocusOn("txt顧客F")
            d.PressKey(11)
            Assert.Equal({1002L, 1003L, 1004L, 1007L, 1008L}, FormDriver.Extracted())
            ' Counting NEW = 1 rows shows the flag marks only the rows the latest F11 added. The
            ' first three rows are no longer flagged, which is what lets F6 take back exactly 1003
            ' and 1007.
            Assert.Equal(2, gdtbKMF.Select("NEW = 1").Length)

            d.PressKey(6)
            Assert.Equal({1002L, 1004L, 1008L}, FormDriver.Extracted())
            Assert.Equal("3", d.Ctl(Of Label)("lbl抽出顧客").Text)

            d.PressKey(3)
            Assert.Empty(FormDriver.Extracted())
            Assert.Equal("0", d.Ctl(Of Label)("lbl抽出顧客").Text)
            Assert.Equal("0", d.Ctl(Of TextBox)("txt性別F").Text)
        End Using
    End Sub

    <Fact>
    Public Sub F12_ListShowsTheSet_KeptRowsReplaceIt_CancelLeavesIt()
        ' The dialog handler has to be registered before F12 because the list is shown modally.
        ' The handler records each row's code and kana name plus the KNAME header, unticks the
        ' second row (1004) and presses OK.
        Using d As New FormDriver()
            d.TypeRange("性別", "2", "2")
            d.FocusOn("txt顧客F")
            d.PressKey(11)
            Dim listed As New List(Of String)
            FormDriver.WhenDialog(Of Frm顧客抽出一覧.mFrm顧客抽出一覧)(
                Sub(list)
                    Dim table As DataTable = CType(list.dgvList.DataSource, DataTable)
                    For Each r As DataRow In table.Rows
                        listed.Add(r("CD") & " " & r("KNAME").ToString())
                    Next
                    listed.Add(list.dgvList.Columns("KNAME").HeaderText)
                    table.Rows(1)("SEL") = False
                    FormDriver.ClickButton(list, "btnOK")
                End Sub)
            d.PressKey(12)
            Assert.Equal({"1002 ｲﾉｳｴ ｼﾞﾛｳ", "1004 ｴﾄｳ ｹﾝ", "1008 ｸﾄﾞｳ ﾏｺﾄ", "カナ氏名"}, listed.ToArray())
            ' The ticked rows replace the set: 1004 is gone and the count label drops from 3 to 2.
            ' Cancel on the next F12 leaves the set unchanged.
            Assert.Equal({1002L, 1008L}, FormDriver.Extracted())
            Assert.Equal("2", d.Ctl(Of Label)("lbl抽出顧客").Text)

            FormDriver.WhenDialog(Of Frm顧客抽出一覧.mFrm顧客抽出一覧)(Sub(list) FormDriver.ClickButton(list, "btnCancel"))
            d.PressKey(12)
            Assert.Equal({1002L, 1008L}, FormDriver.Extracted())
        End Using
    End Sub

    <Fact>
    Public Sub FailingSql_IsLogged_AndTheProgramGoesOn()
        ' Closing the shared connection makes the extraction SQL fail. The test expects the error
        ' log under LOG in the program folder to contain the SELECT text, no customers to be
        ' extracted, and the usual finish message to appear anyway.
        Using d As New FormDriver()
            Dim log As String = Path.Combine(Application.StartupPath, "LOG", "ERR_" & Now.ToString("yyyyMMdd") & ".log")
            ' The day's log is deleted first, so the Contains check can only match what this F11
            ' writes.
            File.Delete(log)
            gcnnMate.Close()
            d.PressKey(11)
            Assert.Contains("SELECT", File.ReadAllText(log))
            Assert.Equal("0", d.Ctl(Of Label)("lbl抽出顧客").Text)
            Assert.Equal("抽出終了しました。", d.Keys.mcntFPstrMsg)
        End Using
    End Sub

End Class
