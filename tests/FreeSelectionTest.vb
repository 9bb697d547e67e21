Imports System.IO

''' <summary>
''' Each test makes one range item in the screen definition a button that opens a check-list dialog,
''' answers that dialog, and checks both the label that shows the choice and the customers that F11
''' extracts.
''' </summary>
Public Class FreeSelectionTest

    Private Shared ReadOnly SJis As Text.Encoding = Text.Encoding.GetEncoding("Shift_JIS")

    ''' <summary>Opens the form on a screen definition whose row with the given key (025 売上店舗,
    ''' 026 売上部門, 034 売上メーカー) carries the given flag (10 or 11).</summary>
    Private Shared Function OpenWithFreeSelection(ByVal key As String, ByVal flag As String) As FormDriver
        ' The empty Using opens and closes the form once, deleting any old definition so that the
        ' form writes its default one, which gives the next line a file to edit.
        Using d As New FormDriver()
        End Using
        Dim file As String = Path.Combine(FormDriver.IniFolder, "H1003KT_顧客抽出.xml")
        ' The definition is read and written as Shift_JIS, so its Japanese text keeps the same
        ' encoding when the file goes back to disk.
        Dim text As String = IO.File.ReadAllText(file, SJis)
        ' The field just before the key is replaced, so ",0001,025," becomes ",0010,025,"; if the
        ' text is not found, the file stays as it was and the button assertions fail.
        IO.File.WriteAllText(file, text.Replace(",0001," & key & ",", "," & flag & "," & key & ","), SJis)
        ' keepDefinition keeps the edited file, because a default driver would delete it again.
        Dim driver As New FormDriver(keepDefinition:=True)
        driver.Ctl(Of RadioButton)("rbn売上のみ").Checked = True
        FormDriver.Pump()
        Return driver
    End Function

    Private Shared Sub CheckCodes(ByVal list As clsCheckListBase, ParamArray codes() As String)
        For i As Integer = 0 To list.clbList.Items.Count - 1
            ' Only the part of each item's text before the first space is compared, so an item
            ' whose text starts with "3 " is checked for code "3"; passing no codes unchecks every
            ' item.
            list.clbList.SetItemChecked(i, codes.Contains(list.clbList.Items(i).ToString().Split(" "c)(0)))
        Next
        FormDriver.ClickButton(list, "btnOK")
    End Sub

    <Fact>
    Public Sub StoreButton_ChosenStoresShownAndUsedByF11()
        Using d As FormDriver = OpenWithFreeSelection("025", "0010")
            Assert.True(d.Ctl(Of Button)("btn売上店舗").Visible)
            Assert.False(d.Ctl(Of TextBox)("txt売上店舗F").Visible)
            ' The answer is set up before the click because the dialog is modal: PerformClick
            ' returns only after the timer's answer has closed the dialog.
            FormDriver.WhenDialog(Of Frm売上店舗選択.mFrm売上店舗選択)(Sub(list) CheckCodes(list, "3"))
            d.Ctl(Of Button)("btn売上店舗").PerformClick()
            FormDriver.Pump()
            Assert.Equal("郊外店,", d.Ctl(Of Label)("lbl売上店舗F").Text)
            d.PressKey(11)
            ' Extracted sorts the codes ascending, so expected arrays are written in ascending
            ' order.
            Assert.Equal({1003L, 1007L}, FormDriver.Extracted())
        End Using
    End Sub

    <Fact>
    Public Sub DepartmentButton_ChosenDepartmentsShownAndUsedByF11()
        Using d As FormDriver = OpenWithFreeSelection("026", "0011")
            FormDriver.WhenDialog(Of Frm部門選択.mFrm部門選択)(Sub(list) CheckCodes(list, "10", "20"))
            d.Ctl(Of Button)("btn売上部門").PerformClick()
            FormDriver.Pump()
            Assert.Equal("青果,精肉,", d.Ctl(Of Label)("lbl売上部門F").Text)
            d.PressKey(11)
            Assert.Equal({1001L, 1002L, 1005L}, FormDriver.Extracted())
        End Using
    End Sub

    <Fact>
    Public Sub MakerButton_ChosenMakersShownAndUsedByF11_EmptyChoiceFindsNone()
        Using d As FormDriver = OpenWithFreeSelection("034", "0010")
            FormDriver.WhenDialog(Of Frmメーカー選択.mFrmメーカー選択)(Sub(list) CheckCodes(list, "300"))
            d.Ctl(Of Button)("btn売上メーカー").PerformClick()
            FormDriver.Pump()
            Assert.Equal("大阪文具,", d.Ctl(Of Label)("lbl売上メーカーF").Text)
            d.PressKey(11)
            Assert.Equal({1003L, 1004L}, FormDriver.Extracted())

            d.PressKey(3)
            ' With no codes, the dialog is confirmed with nothing checked, so the label below is
            ' empty and F11 finds no customers.
            FormDriver.WhenDialog(Of Frmメーカー選択.mFrmメーカー選択)(Sub(list) CheckCodes(list))
            d.Ctl(Of Button)("btn売上メーカー").PerformClick()
            FormDriver.Pump()
            Assert.Equal("", d.Ctl(Of Label)("lbl売上メーカーF").Text)
            ' The radio button is selected again after F3 and the empty choice, so this F11 uses
            ' the same setting as the first one.
            d.Ctl(Of RadioButton)("rbn売上のみ").Checked = True
            d.PressKey(11)
            Assert.Empty(FormDriver.Extracted())
        End Using
    End Sub

End Class
