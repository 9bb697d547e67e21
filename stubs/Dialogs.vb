' Stand-ins for the company's dialogs: the master picker, the calendar, the password dialog, the
' extracted-customer list and the free-selection check lists. Each reads the DB on the
' connection it is handed; written from how the program calls them.
Imports Oracle.DataAccess.Client

''' <summary>A modal dialog with OK and Cancel along its bottom edge.</summary>
Public Class clsDialogBase
    Inherits Form

    Protected ReadOnly btnOK As New Button()
    Protected ReadOnly btnCancel As New Button()

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(420, 440)
        btnOK.Text = "OK"
        btnOK.Name = "btnOK"
        btnCancel.Text = "キャンセル"
        btnCancel.Name = "btnCancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnOK.SetBounds(ClientSize.Width - 180, ClientSize.Height - 36, 80, 28)
        btnCancel.SetBounds(ClientSize.Width - 92, ClientSize.Height - 36, 84, 28)
        Me.Controls.Add(btnOK)
        Me.Controls.Add(btnCancel)
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        AddHandler btnOK.Click, AddressOf OK_Click
    End Sub

    ''' <summary>Runs each time the dialog is shown (the program shows one instance again and again).</summary>
    Protected Overridable Sub OnOpen()
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Me.Visible Then OnOpen()
    End Sub

    ''' <summary>Confirms the dialog; a derived dialog takes its results first.</summary>
    Protected Overridable Sub OK_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.DialogResult = DialogResult.OK
    End Sub

End Class

Namespace frmMASTER_GET
    ''' <summary>Picker: lists code and name of master mintInMaster (3 stores, 5 departments,
    ''' 9 makers, 13 name master of main code mintInMasterSub, 14 staff, 24 postcodes) within
    ''' the condition range; the pick comes back in mlngOutCD / mstrOutNM.</summary>
    Public Class mfrmMASTER_GET
        Inherits clsDialogBase

        Public mobjCmn As clsCommDB.mclsCommDB
        Public mcnnMate As OracleConnection
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        Public mintInMaster As Integer
        Public mintInMasterSub As Integer
        Public mintInKaisya As Integer
        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutNM As String

        Public ReadOnly lvwList As New ListView()
        Private ReadOnly lblCond As New Label()

        Public Sub New()
            Me.Text = "マスタ選択"
            lblCond.SetBounds(8, 8, 400, 20)
            lvwList.SetBounds(8, 32, 404, 360)
            lvwList.View = View.Details
            lvwList.FullRowSelect = True
            lvwList.MultiSelect = False
            lvwList.HideSelection = False
            lvwList.Columns.Add("コード", 110)
            lvwList.Columns.Add("名称", 270)
            AddHandler lvwList.DoubleClick, AddressOf OK_Click
            Me.Controls.Add(lblCond)
            Me.Controls.Add(lvwList)
        End Sub

        Private Function MasterSql() As String
            Select Case mintInMaster
                Case 3 : Return "SELECT CD, NM FROM TENPO WHERE KAISYA = @p0"
                Case 5 : Return "SELECT CD, NM FROM BUMON WHERE KAISYA = @p0"
                Case 9 : Return "SELECT CD, NM FROM MAKER WHERE KAISYA = @p0"
                Case 13 : Return "SELECT SUB AS CD, NM FROM SNAME WHERE KAISYA = @p0 AND MAIN = @p1 AND SUB > 0"
                Case 14 : Return "SELECT CD, NM FROM TANTO WHERE KAISYA = @p0"
                Case 24 : Return "SELECT CD, NM FROM ZIPMF"
            End Select
            Return Nothing
        End Function

        Protected Overrides Sub OnOpen()
            mblnOutFlag = False
            lblCond.Text = mstrInCond1_Name & " " & mlngInCond1_From & " - " & mlngInCond1_To
            lvwList.Items.Clear()
            Dim sql As String = MasterSql()
            If sql Is Nothing Then Exit Sub
            Dim hasRange As Boolean = mlngInCond1_From <> 0 OrElse mlngInCond1_To <> 0
            For Each row As DataRow In StubDb.Query(mcnnMate, sql & " ORDER BY 1", mintInKaisya, mintInMasterSub).Rows
                Dim cd As Long = CLng(row("CD"))
                If hasRange AndAlso (cd < mlngInCond1_From OrElse cd > mlngInCond1_To) Then Continue For
                lvwList.Items.Add(New ListViewItem(New String() {cd.ToString(), CStr(row("NM"))}))
            Next
            If lvwList.Items.Count > 0 Then lvwList.Items(0).Selected = True
        End Sub

        Protected Overrides Sub OK_Click(ByVal sender As Object, ByVal e As EventArgs)
            If lvwList.SelectedItems.Count = 0 Then Exit Sub
            mlngOutCD = CLng(lvwList.SelectedItems(0).Text)
            mstrOutNM = lvwList.SelectedItems(0).SubItems(1).Text
            mblnOutFlag = True
            MyBase.OK_Click(sender, e)
        End Sub
    End Class
End Namespace

Namespace FrmMCalender
    ''' <summary>Calendar: opens on mclMCalender1's selection; the chosen day comes back in
    ''' mdtmOutDate.</summary>
    Public Class mFrmMCalender
        Inherits clsDialogBase

        Public ReadOnly mclMCalender1 As New MonthCalendar()
        Public mblnOutFlag As Boolean
        Public mdtmOutDate As Date

        Public Sub New()
            Me.StartPosition = FormStartPosition.Manual
            ' Under Mono the calendar draws its days only with a font named outright.
            mclMCalender1.Font = New Font("Noto Sans CJK JP", 9.0F)
            mclMCalender1.Location = New Point(8, 8)
            mclMCalender1.MaxSelectionCount = 1
            Me.Controls.Add(mclMCalender1)
            Me.ClientSize = New Size(Math.Max(mclMCalender1.Width + 16, 200), mclMCalender1.Height + 56)
            AddHandler mclMCalender1.DateSelected, AddressOf OK_Click
        End Sub

        Protected Overrides Sub OK_Click(ByVal sender As Object, ByVal e As EventArgs)
            mdtmOutDate = mclMCalender1.SelectionStart
            mblnOutFlag = True
            MyBase.OK_Click(sender, e)
        End Sub
    End Class
End Namespace

Namespace FrmPassWord
    ''' <summary>Password dialog: the number typed comes back in mintPassWord (0 on cancel).</summary>
    Public Class mFrmPassWord
        Inherits clsDialogBase

        Public mintPassWord As Integer
        Public ReadOnly txtPassWord As New TextBox()

        Public Sub New()
            Me.Text = "パスワード"
            Me.ClientSize = New Size(300, 100)
            txtPassWord.SetBounds(20, 16, 260, 24)
            txtPassWord.UseSystemPasswordChar = True
            Me.Controls.Add(txtPassWord)
        End Sub

        Protected Overrides Sub OnOpen()
            mintPassWord = 0
            txtPassWord.Text = ""
            txtPassWord.Focus()
        End Sub

        Protected Overrides Sub OK_Click(ByVal sender As Object, ByVal e As EventArgs)
            mintPassWord = CInt(Val(txtPassWord.Text))
            MyBase.OK_Click(sender, e)
        End Sub
    End Class
End Namespace

Namespace Frm顧客抽出一覧
    ''' <summary>Column captions of the list (one header row of the screen definition).</summary>
    Public Structure udt帳票ヘッダー
        Public mstrHeaderNm1, mstrHeaderNm2, mstrHeaderNm3, mstrHeaderNm4, mstrHeaderNm5 As String
        Public mstrHeaderNm6, mstrHeaderNm7, mstrHeaderNm8, mstrHeaderNm9, mstrHeaderNm10 As String
        Public mstrHeaderNm11, mstrHeaderNm12, mstrHeaderNm13, mstrHeaderNm14, mstrHeaderNm15 As String
        Public mstrHeaderNm16, mstrHeaderNm17, mstrHeaderNm18, mstrHeaderNm19, mstrHeaderNm20 As String
        Public mstrHeaderNm21, mstrHeaderNm22, mstrHeaderNm23, mstrHeaderNm24, mstrHeaderNm25 As String
        Public mstrHeaderNm26, mstrHeaderNm27, mstrHeaderNm28, mstrHeaderNm29, mstrHeaderNm30 As String
    End Structure

    ''' <summary>List of the customers mlngKMF(0..mintKMF_Max-1), read from KMF, each with a SEL
    ''' check; OK returns them in dtbOutTable (CD, SEL) with blnOutFlag.</summary>
    Public Class mFrm顧客抽出一覧
        Inherits clsDialogBase

        Public cnnMate As OracleConnection
        Public CommDB As clsCommDB.mclsCommDB
        Public lng担当者 As Long
        Public HeaderTitle As String
        Public HeaderIndex As Integer
        Public HeaderFields As udt帳票ヘッダー
        Public mintMODE As Integer
        Public mlngKMF() As Long
        Public mintKMF_Max As Integer
        Public blnOutFlag As Boolean
        Public dtbOutTable As DataTable

        Public ReadOnly dgvList As New DataGridView()

        Public Sub New()
            Me.ClientSize = New Size(760, 480)
            dgvList.SetBounds(8, 8, 744, 424)
            dgvList.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            dgvList.AllowUserToAddRows = False
            dgvList.AllowUserToDeleteRows = False
            dgvList.RowHeadersVisible = False
            Me.Controls.Add(dgvList)
        End Sub

        Protected Overrides Sub OnOpen()
            blnOutFlag = False
            Me.Text = HeaderTitle
            Dim table As New DataTable
            table.Columns.Add("SEL", GetType(Boolean))
            table.Columns.Add("CD", GetType(Long))
            table.Columns.Add("KNAME", GetType(String))
            table.Columns.Add("TENPO", GetType(Integer))
            table.Columns.Add("TEL", GetType(String))
            For i As Integer = 0 To mintKMF_Max - 1
                Dim rows As DataTable = StubDb.Query(cnnMate, "SELECT CD, KNAME, TENPO, TEL FROM KMF WHERE KAISYA = @p0 AND CD = @p1 AND DELDATE = 0", CInt(CommDB.Xml初期設定.Xml会社), mlngKMF(i))
                If rows.Rows.Count = 0 Then Continue For
                Dim r As DataRow = rows.Rows(0)
                table.Rows.Add(True, r("CD"), r("KNAME"), r("TENPO"), r("TEL"))
            Next
            dgvList.DataSource = table
            Dim captions() As String = {"", HeaderFields.mstrHeaderNm1, HeaderFields.mstrHeaderNm2, HeaderFields.mstrHeaderNm5, HeaderFields.mstrHeaderNm7}
            Dim names() As String = {"SEL", "CD", "KNAME", "TENPO", "TEL"}
            For i As Integer = 0 To names.Length - 1
                dgvList.Columns(names(i)).HeaderText = Trim(captions(i))
                dgvList.Columns(names(i)).ReadOnly = i > 0
            Next
        End Sub

        Protected Overrides Sub OK_Click(ByVal sender As Object, ByVal e As EventArgs)
            dgvList.EndEdit()
            dtbOutTable = New DataTable
            dtbOutTable.Columns.Add("CD", GetType(Long))
            dtbOutTable.Columns.Add("SEL", GetType(Boolean))
            For Each r As DataRow In CType(dgvList.DataSource, DataTable).Rows
                dtbOutTable.Rows.Add(r("CD"), r("SEL"))
            Next
            blnOutFlag = True
            MyBase.OK_Click(sender, e)
        End Sub
    End Class
End Namespace

''' <summary>Check list of (code, name) rows between two codes; OK keeps the checks.</summary>
Public MustInherit Class clsCheckListBase
    Inherits clsDialogBase

    Public gobjcommDB As clsCommDB.mclsCommDB
    Public mcnnMate As OracleConnection
    Public mstr名称 As String
    Public mblnOutFlag As Boolean
    Public ReadOnly clbList As New CheckedListBox()
    Protected mCodes As New List(Of Integer)
    Protected mNames As New List(Of String)

    Public Sub New()
        clbList.SetBounds(8, 8, 404, 384)
        clbList.CheckOnClick = True
        Me.Controls.Add(clbList)
    End Sub

    ''' <summary>The SQL of the master (CD, NM, company as @p0, codes between @p1 and @p2).</summary>
    Protected MustOverride Function MasterSql() As String
    Protected MustOverride Function CodeFrom() As Integer
    Protected MustOverride Function CodeTo() As Integer
    ''' <summary>Writes the rows and their checks into the caller's array.</summary>
    Protected MustOverride Sub SetResult(ByVal checked() As Boolean)

    Protected Overrides Sub OnOpen()
        mblnOutFlag = False
        Me.Text = mstr名称
        clbList.Items.Clear()
        mCodes.Clear()
        mNames.Clear()
        For Each row As DataRow In StubDb.Query(mcnnMate, MasterSql(), CInt(gobjcommDB.Xml初期設定.Xml会社), CodeFrom(), CodeTo()).Rows
            mCodes.Add(CInt(row("CD")))
            mNames.Add(CStr(row("NM")))
            clbList.Items.Add(row("CD").ToString() & "  " & CStr(row("NM")))
        Next
    End Sub

    Protected Overrides Sub OK_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim checked(mCodes.Count - 1) As Boolean
        For i As Integer = 0 To mCodes.Count - 1
            checked(i) = clbList.GetItemChecked(i)
        Next
        SetResult(checked)
        mblnOutFlag = True
        MyBase.OK_Click(sender, e)
    End Sub
End Class

Namespace Frm部門選択
    Public Structure udtBUMON_SET
        Public intCd As Integer
        Public strBNM As String
        Public blnBSEL As Boolean
    End Structure

    Public Class mFrm部門選択
        Inherits clsCheckListBase
        Public mint部門選択 As Integer
        Public mintGroup_S As Integer
        Public mintGroup_E As Integer
        Public mintBumon_S As Integer
        Public mintBumon_E As Integer
        Public mintBumon_Max As Integer
        Public mudtBUMON_SET(0) As udtBUMON_SET

        Protected Overrides Function MasterSql() As String
            Return "SELECT CD, NM FROM BUMON WHERE KAISYA = @p0 AND CD BETWEEN @p1 AND @p2 ORDER BY CD"
        End Function
        Protected Overrides Function CodeFrom() As Integer
            Return mintBumon_S
        End Function
        Protected Overrides Function CodeTo() As Integer
            Return mintBumon_E
        End Function
        Protected Overrides Sub SetResult(ByVal checked() As Boolean)
            mintBumon_Max = checked.Length
            ReDim mudtBUMON_SET(Math.Max(mintBumon_Max - 1, 0))
            For i As Integer = 0 To mintBumon_Max - 1
                mudtBUMON_SET(i).intCd = mCodes(i)
                mudtBUMON_SET(i).strBNM = mNames(i)
                mudtBUMON_SET(i).blnBSEL = checked(i)
            Next
        End Sub
    End Class
End Namespace

Namespace Frmメーカー選択
    Public Structure udtmaker_SET
        Public intCd As Integer
        Public strNM As String
        Public blnSEL As Boolean
    End Structure

    Public Class mFrmメーカー選択
        Inherits clsCheckListBase
        Public mintメーカー選択 As Integer
        Public mintGroup_S As Integer
        Public mintGroup_E As Integer
        Public mintmaker_S As Integer
        Public mintmaker_E As Integer
        Public mintmaker_Max As Integer
        Public mudtmaker_SET(0) As udtmaker_SET

        Protected Overrides Function MasterSql() As String
            Return "SELECT CD, NM FROM MAKER WHERE KAISYA = @p0 AND CD BETWEEN @p1 AND @p2 ORDER BY CD"
        End Function
        Protected Overrides Function CodeFrom() As Integer
            Return mintmaker_S
        End Function
        Protected Overrides Function CodeTo() As Integer
            Return mintmaker_E
        End Function
        Protected Overrides Sub SetResult(ByVal checked() As Boolean)
            mintmaker_Max = checked.Length
            ReDim mudtmaker_SET(Math.Max(mintmaker_Max - 1, 0))
            For i As Integer = 0 To mintmaker_Max - 1
                mudtmaker_SET(i).intCd = mCodes(i)
                mudtmaker_SET(i).strNM = mNames(i)
                mudtmaker_SET(i).blnSEL = checked(i)
            Next
        End Sub
    End Class
End Namespace

Namespace Frm売上店舗選択
    Public Structure udtTENPO_SET
        Public intCd As Integer
        Public strTNM As String
        Public blnTSEL As Boolean
    End Structure

    Public Class mFrm売上店舗選択
        Inherits clsCheckListBase
        Public mint店舗選択 As Integer
        Public mintTenpo_S As Integer
        Public mintTenpo_E As Integer
        Public mintTenpo_Max As Integer
        Public mudtTENPO_SET(0) As udtTENPO_SET

        Protected Overrides Function MasterSql() As String
            Return "SELECT CD, NM FROM TENPO WHERE KAISYA = @p0 AND CD BETWEEN @p1 AND @p2 ORDER BY CD"
        End Function
        Protected Overrides Function CodeFrom() As Integer
            Return mintTenpo_S
        End Function
        Protected Overrides Function CodeTo() As Integer
            Return mintTenpo_E
        End Function
        Protected Overrides Sub SetResult(ByVal checked() As Boolean)
            mintTenpo_Max = checked.Length
            ReDim mudtTENPO_SET(Math.Max(mintTenpo_Max - 1, 0))
            For i As Integer = 0 To mintTenpo_Max - 1
                mudtTENPO_SET(i).intCd = mCodes(i)
                mudtTENPO_SET(i).strTNM = mNames(i)
                mudtTENPO_SET(i).blnTSEL = checked(i)
            Next
        End Sub
    End Class
End Namespace
