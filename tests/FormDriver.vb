Imports System.IO
Imports Oracle.DataAccess.Client

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Drives mFrmH1003KT as a user would: opens it as Sub Main does, presses its keys,
''' answers its dialogs, and reads its controls by name.</summary>
Public Class FormDriver
    Implements IDisposable

    Public ReadOnly Form As mFrmH1003KT

    ''' <summary>The program folder as the form sees it (Application.StartupPath is the test
    ''' host's folder under dotnet test).</summary>
    Public Shared ReadOnly Property IniFolder As String
        Get
            Return Path.Combine(Application.StartupPath, "INI")
        End Get
    End Property

    ''' <summary>Puts the program's settings file where the form looks for it (and, unless kept, lets
    ''' the form write its default screen definition), sets the globals back to what a new process
    ''' starts with, then opens the form.</summary>
    Public Sub New(Optional ByVal keepDefinition As Boolean = False, Optional ByVal settingsStaff As Long = 1,
                   Optional ByVal keepSettings As Boolean = False, Optional ByVal beforeShow As Action(Of mFrmH1003KT) = Nothing)
        Directory.CreateDirectory(IniFolder)
        If Not keepSettings Then
            Dim settings As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "INI", "CommDB.xml"))
            File.WriteAllText(Path.Combine(IniFolder, "CommDB.xml"), settings.Replace("<Xml担当者>1<", "<Xml担当者>" & settingsStaff & "<"))
        End If
        If Not keepDefinition Then File.Delete(Path.Combine(IniFolder, "H1003KT_顧客抽出.xml"))
        ResetGlobals()
        Form = New mFrmH1003KT()
        If beforeShow IsNot Nothing Then beforeShow(Form)
        Form.Show()
        Pump()
    End Sub

    ''' <summary>The module's globals as a new process has them (a closed form releases some).</summary>
    Public Shared Sub ResetGlobals()
        gobjCommDB = New clsCommDB.mclsCommDB
        gcnnMate = New OracleConnection
        gobjTenpo = New clsTENPO.clsTENPO : gobjTanto = New clsTANTO.clsTANTO : gobjZipmf = New clsZIPMF.clsZIPMF
        gobjSName = New clsSNAME.clsSNAME : gobjBumon = New clsBUMON.clsBUMON : gobjSyohn = New clsSYOHN.clsSyohin
        gobjHINBAN = New clsHINBAN.clsHINBAN : gobjMaker = New clsMAKER.clsMAKER
        gFrmMs_Get = New frmMASTER_GET.mfrmMASTER_GET
        gFrm部門選択 = New Frm部門選択.mFrm部門選択
        gFrmメーカー選択 = New Frmメーカー選択.mFrmメーカー選択
        gFrm売上店舗選択 = New Frm売上店舗選択.mFrm売上店舗選択
        gdtbKMF = New DataTable
        gdtbTenpo = Nothing : gdtbTanto = Nothing : gdtbMaker = Nothing : gdtbBumon = Nothing
        gdtbZipMF = Nothing : gdtbChiku = Nothing : gdtbZone = Nothing
        gdtbFree1 = Nothing : gdtbFree2 = Nothing : gdtbFree3 = Nothing
        gdtbFree4 = Nothing : gdtbFree5 = Nothing : gdtbFree6 = Nothing
        gblnInFlag = False
        gblnOutFlag = False
        gblnChk_Cancel = False
        gblnERR_On = False
    End Sub

    ''' <summary>Lets the form handle its pending messages for a moment.</summary>
    Public Shared Sub Pump(Optional ByVal ms As Integer = 300)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ''' <summary>The customer codes of the extracted set, in order.</summary>
    Public Shared Function Extracted() As Long()
        Return gdtbKMF.Rows.Cast(Of DataRow)().Select(Function(r) CLng(r("CD"))).OrderBy(Function(c) c).ToArray()
    End Function

    Public Function Ctl(Of T As Control)(ByVal name As String) As T
        Return DirectCast(Form.Controls.Find(name, True)(0), T)
    End Function

    Public ReadOnly Property Header As cntHaedPanel.cntHeadPanel
        Get
            Return Ctl(Of cntHaedPanel.cntHeadPanel)("CntHP")
        End Get
    End Property

    Public ReadOnly Property Keys As cntFkeyPanel.cntFkeyPanel
        Get
            Return Ctl(Of cntFkeyPanel.cntFkeyPanel)("CntFP")
        End Get
    End Property

    ''' <summary>Puts the focus in a box and types text into it, as a user would.</summary>
    Public Sub Type(ByVal name As String, ByVal text As String)
        Dim box As TextBox = Ctl(Of TextBox)(name)
        box.Focus()
        Pump(50)
        box.Text = text
    End Sub

    ''' <summary>Types the From and To boxes of an item (txtXF, txtXT).</summary>
    Public Sub TypeRange(ByVal item As String, ByVal fromText As String, ByVal toText As String)
        Type("txt" & item & "F", fromText)
        Type("txt" & item & "T", toText)
    End Sub

    ''' <summary>Moves the focus to another control (the Tab key of a user).</summary>
    Public Sub FocusOn(ByVal name As String)
        Ctl(Of Control)(name).Focus()
        Pump(100)
    End Sub

    ''' <summary>Raises an event of a control the way Windows Forms does, through its OnXxx method.</summary>
    Public Shared Sub Raise(ByVal target As Control, ByVal onMethod As String, ByVal args As EventArgs)
        Dim method As Reflection.MethodInfo = target.GetType().GetMethod(onMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public, Nothing, New Type() {args.GetType()}, Nothing)
        method.Invoke(target, New Object() {args})
        Pump(100)
    End Sub

    ''' <summary>A key pressed in the named control: the control's KeyDown, then the form's (KeyPreview).</summary>
    Public Sub KeyDownOn(ByVal name As String, ByVal key As Keys)
        Dim box As Control = Ctl(Of Control)(name)
        box.Focus()
        Pump(50)
        Raise(box, "OnKeyDown", New KeyEventArgs(key))
        Raise(Form, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Public Sub DoubleClickOn(ByVal name As String)
        Dim box As Control = Ctl(Of Control)(name)
        box.Focus()
        Pump(50)
        Raise(box, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>Presses function key n (1-12, or 13-24 for Shift+F1-F12) on the panel.</summary>
    Public Sub PressKey(ByVal n As Integer)
        Keys.cntFkey_Down_Chk(n)
        Pump()
    End Sub

    ''' <summary>When the next dialog of type T opens, runs answer on it (from inside its modal loop).</summary>
    Public Shared Sub WhenDialog(Of T As Form)(ByVal answer As Action(Of T), Optional ByVal typeName As String = Nothing)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If TypeOf f Is T AndAlso f.Visible AndAlso f.Modal AndAlso (typeName Is Nothing OrElse f.GetType().Name = typeName) Then
                        timer.Stop()
                        timer.Dispose()
                        answer(DirectCast(f, T))
                        Exit Sub
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    ''' <summary>When the next message box opens, hands its text to answer and closes it with OK.</summary>
    Public Shared Sub WhenMessage(ByVal answer As Action(Of String))
        WhenDialog(Of Form)(
            Sub(f)
                If f.GetType().Name <> "MessageBoxForm" Then Exit Sub
                answer(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)))
                f.DialogResult = DialogResult.OK
            End Sub, "MessageBoxForm")
    End Sub

    ''' <summary>Picks the row of the given code in the master picker and confirms it.</summary>
    Public Shared Sub Pick(ByVal picker As frmMASTER_GET.mfrmMASTER_GET, ByVal code As Long)
        For Each item As ListViewItem In picker.lvwList.Items
            item.Selected = (item.Text = code.ToString())
        Next
        ClickButton(picker, "btnOK")
    End Sub

    Public Shared Sub ClickButton(ByVal dialog As Form, ByVal name As String)
        DirectCast(dialog.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Form.IsDisposed Then Form.Close()
        Pump(100)
    End Sub
End Class
