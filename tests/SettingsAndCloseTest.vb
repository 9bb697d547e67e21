Imports System.IO

''' <summary>
''' These tests cover Shift+F5 with a right and a wrong supervisor password, F1 writing the chosen
''' staff back to the settings file, and a call from a parent program that passes its own connection
''' and table.
''' </summary>
Public Class SettingsAndCloseTest

    ''' <summary>
    ''' FirstOrDefault gives Nothing when no settings form is open, which is what the tests assert
    ''' once it has closed.
    ''' </summary>
    Private Shared Function OpenSettings() As FrmH1003KT_設定
        Return Application.OpenForms.OfType(Of FrmH1003KT_設定)().FirstOrDefault()
    End Function

    <Fact>
    Public Sub ShiftF5_RightSupervisorPasswordKeepsSettingsOpen_F1ClosesIt()
        Using d As New FormDriver()
            Dim title As String = Nothing
            ' The settings watcher starts only inside the password handler, and each WhenDialog
            ' timer stops at its first match, so every handler answers only the dialog it expects.
            FormDriver.WhenDialog(Of FrmPassWord.mFrmPassWord)(
                Sub(w)
                    FormDriver.WhenDialog(Of FrmH1003KT_設定)(
                        Sub(s)
                            title = DirectCast(s.Controls.Find("CntHP", True)(0), cntHaedPanel.cntHeadPanel).mcntHP_NAME(0)
                            ' F1 is pressed on the settings form's own key panel from inside its
                            ' modal loop; otherwise PressKey(17) would never return.
                            DirectCast(s.Controls.Find("CntFP", True)(0), cntFkeyPanel.cntFkeyPanel).cntFkey_Down_Chk(1)
                        End Sub)
                    w.txtPassWord.Text = "9999"
                    FormDriver.ClickButton(w, "btnOK")
                End Sub)
            ' Key 17 is Shift+F5, from the panel's 13-24 range for Shift keys (17 - 12 = 5).
            d.PressKey(17)
            Assert.Equal("顧客抽出　設定", title)
            Assert.Null(OpenSettings())
            Assert.Equal("F1" & vbCrLf & "終了", d.Keys.Controls.OfType(Of Button)().First(Function(b) CInt(b.Tag) = 1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ShiftF5_WrongSupervisorPasswordShowsMessageAndCloses()
        Using d As New FormDriver()
            Dim message As String = Nothing
            FormDriver.WhenDialog(Of FrmPassWord.mFrmPassWord)(
                Sub(w)
                    ' The message watcher starts before OK is clicked, because the message box
                    ' only appears after the wrong password is confirmed.
                    FormDriver.WhenMessage(Sub(text) message = text)
                    w.txtPassWord.Text = "1234"
                    FormDriver.ClickButton(w, "btnOK")
                End Sub)
            d.PressKey(17)
            Assert.Equal("パスワードが違います。処理を終了します。", message)
            Assert.Null(OpenSettings())
        End Using
    End Sub

    <Fact>
    Public Sub F1Closes_WritesStaffBack_ClosesItsConnection_NextStartUsesThatStaff()
        Using d As New FormDriver()
            ' The answer for Shift+F1 (key 13) picks the row with code 3 in the master picker.
            FormDriver.WhenDialog(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(p) FormDriver.Pick(p, 3))
            d.PressKey(13)
            d.PressKey(1)
            Assert.True(d.Form.IsDisposed)
            Assert.False(gblnOutFlag)
            Assert.Equal(ConnectionState.Closed, gcnnMate.State)
            Dim settings As String = File.ReadAllText(Path.Combine(FormDriver.IniFolder, "CommDB.xml"))
            Assert.Contains("<Xml担当者>3</Xml担当者>", settings)
        End Using
        ' keepSettings keeps the CommDB.xml written on close; without it, the file would be copied
        ' over again with staff 1.
        Using d As New FormDriver(keepSettings:=True)
            Assert.Equal("3", d.Header.mcntHP_NAME(8))
            Assert.Equal("鈴木　一郎", d.Header.mcntHP_NAME(9))
        End Using
    End Sub

    ''' <summary>A parent program's call, as in the README.</summary>
    <Fact>
    Public Sub CalledByParent_UsesItsConnectionAndTable_F2ReturnsIt_ConnectionStaysOpen()
        Dim db As New clsCommDB.mclsCommDB
        Using driverForFiles As New FormDriver()
        End Using
        ' Here the test opens the database itself, as a parent program would, so the form gets a
        ' connection that is already open.
        db.mstrPATH = Application.StartupPath
        Assert.True(db.pfc共通開始(Nothing))
        Assert.True(db.pfcDBOpen())
        Dim table As New DataTable
        table.PrimaryKey = {table.Columns.Add("CD", GetType(Long))}
        table.Columns.Add("NEW", GetType(Integer)).DefaultValue = 0
        table.Rows.Add(1001L, 0)
        table.Rows.Add(1003L, 0)

        ' beforeShow sets the parent's objects before Show, so the form's startup sees them.
        Using d As New FormDriver(keepSettings:=True, beforeShow:=
            Sub(f)
                f.objCOMMDB = db
                f.cnnMate = db.mcnnMate
                f.dtbTable = table
                f.blnInFlag = True
            End Sub)
            ' The count shows the two rows of the table that was passed in.
            Assert.Equal("2", d.Ctl(Of Label)("lbl抽出顧客").Text)
            Assert.Equal("取消", d.Keys.mcntFPstrB_NAME(1))
            Assert.True(d.Keys.mcntFPintF_FUNC(2))
            Assert.True(d.Keys.mcntFPintF_FUNC(12))
            d.TypeRange("性別", "2", "2")
            d.FocusOn("txt顧客F")
            d.PressKey(11)
            d.PressKey(2)
            Assert.True(d.Form.IsDisposed)
            Assert.True(d.Form.blnOutFlag)
            ' The customers the parent passed in (1001 and 1003) stay in its own table, next to
            ' those added by F11.
            Assert.Equal({1001L, 1002L, 1003L, 1004L, 1008L}, table.Rows.Cast(Of DataRow)().Select(Function(r) CLng(r("CD"))).OrderBy(Function(c) c).ToArray())
            ' The parent's connection is still open after F2 closes the form, so the test closes
            ' it itself.
            Assert.Equal(ConnectionState.Open, db.mcnnMate.State)
        End Using
        db.mcnnMate.Close()

        Using d As New FormDriver()
            ' In a plain start without parent objects, F2 stays disabled.
            Assert.False(d.Keys.mcntFPintF_FUNC(2))
        End Using
    End Sub

End Class
