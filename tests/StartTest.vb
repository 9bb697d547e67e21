Imports System.IO

''' <summary>
''' One start of the form from the default settings is checked: the open connection, the staff shown
''' in the header, the default definition written to disk, and how the controls and keys are laid
''' out.
''' </summary>
Public Class StartTest

    <Fact>
    Public Sub Start_OpensDbFromSettings_ShowsStaffFromDb_WritesAndLaysOutDefaultDefinition()
        Using d As New FormDriver()
            ' gcnnMate is the global connection, opened from the copied settings file.
            Assert.Equal(ConnectionState.Open, gcnnMate.State)
            Assert.Equal("1", d.Header.mcntHP_NAME(8))
            Assert.Equal("山田　太郎", d.Header.mcntHP_NAME(9))
            Assert.Equal("顧 客 抽 出", d.Header.mcntHP_NAME(0).Trim())
            Assert.True(File.Exists(Path.Combine(FormDriver.IniFolder, "H1003KT_顧客抽出.xml")))

            Assert.True(d.Ctl(Of TextBox)("txt郵便番号F").Visible)
            Assert.Equal("郵便番号*:", d.Ctl(Of Label)("lbl郵便番号").Text.Trim())
            ' Assert.Same checks that the definition placed each box on its own tab page.
            Assert.Same(d.Ctl(Of TabPage)("Tab顧客選択"), d.Ctl(Of TextBox)("txt郵便番号F").Parent)
            Assert.Same(d.Ctl(Of TabPage)("Tab売上選択"), d.Ctl(Of TextBox)("txt売上日付F").Parent)
            Assert.False(d.Ctl(Of TextBox)("txt商圏F").Visible)          ' flag 0 in the definition
            Assert.True(d.Ctl(Of RadioButton)("rbn顧客のみ").Checked)
            Assert.Equal("0", d.Ctl(Of Label)("lbl抽出顧客").Text)
            Assert.True(d.Keys.mcntFPintF_FUNC(11))
            ' With nothing extracted yet, F11 is enabled and F12 is not.
            Assert.False(d.Keys.mcntFPintF_FUNC(12))
        End Using
    End Sub

End Class
