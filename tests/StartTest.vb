Imports System.IO
Imports Oracle.DataAccess.Client

Public Class StartTest

    <Fact>
    Public Sub Start_OpensDbFromSettings_ShowsStaffFromDb_WritesAndLaysOutDefaultDefinition()
        Using d As New FormDriver()
            Assert.Equal(ConnectionState.Open, gcnnMate.State)
            Assert.Equal("1", d.Header.mcntHP_NAME(8))
            Assert.Equal("山田　太郎", d.Header.mcntHP_NAME(9))
            Assert.Equal("顧 客 抽 出", d.Header.mcntHP_NAME(0).Trim())
            Assert.True(File.Exists(Path.Combine(FormDriver.IniFolder, "H1003KT_顧客抽出.xml")))

            Assert.True(d.Ctl(Of TextBox)("txt郵便番号F").Visible)
            Assert.Equal("郵便番号*:", d.Ctl(Of Label)("lbl郵便番号").Text.Trim())
            Assert.Same(d.Ctl(Of TabPage)("Tab顧客選択"), d.Ctl(Of TextBox)("txt郵便番号F").Parent)
            Assert.Same(d.Ctl(Of TabPage)("Tab売上選択"), d.Ctl(Of TextBox)("txt売上日付F").Parent)
            Assert.False(d.Ctl(Of TextBox)("txt商圏F").Visible)          ' flag 0 in the definition
            Assert.True(d.Ctl(Of RadioButton)("rbn顧客のみ").Checked)
            Assert.Equal("0", d.Ctl(Of Label)("lbl抽出顧客").Text)
            Assert.True(d.Keys.mcntFPintF_FUNC(11))
            Assert.False(d.Keys.mcntFPintF_FUNC(12))
        End Using
    End Sub

    <Fact>
    Public Sub OracleStandIn_RunsNvlAndDecodeOnMariaDb()
        FormDriver.ResetGlobals()
        Using cnn As New OracleConnection("Server=localhost;Database=h1003kt;User ID=h1003kt;Password=h1003kt")
            cnn.Open()
            ' the visit count of Fnc売上_Having, with the full-width spaces of the given SQL
            Dim cmd As New OracleCommand(
                "SELECT　NVL(COUNT(DISTINCT (DECODE(Y.KUBN,1, (Y.TENPO * 100000000000000000000 + " &
                " Y.S_DATE * 1000000000000 + Y.REGNO * 100000000 + Y.DENP)))),0) AS CNT, NVL(MAX(Y.HINBAN), 'x') AS H " &
                "　　FROM URTZM Y WHERE Y.KAISYA = 1 AND Y.KYAKU = 1005", cnn)
            Using reader As OracleDataReader = cmd.ExecuteReader()
                Assert.True(reader.Read())
                Assert.Equal(3L, Convert.ToInt64(reader("CNT")))
                Assert.Equal("B-200", reader("H"))
            End Using
        End Using
    End Sub

End Class
