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

    ''' <summary>Puts the program's settings file where the form looks for it, sets the globals back
    ''' to what a new process starts with, then opens the form.</summary>
    Public Sub New(Optional ByVal deleteDefinition As Boolean = False)
        Directory.CreateDirectory(IniFolder)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "INI", "CommDB.xml"),
                  Path.Combine(IniFolder, "CommDB.xml"), True)
        If deleteDefinition Then File.Delete(Path.Combine(IniFolder, "H1003KT_顧客抽出.xml"))
        ResetGlobals()
        Form = New mFrmH1003KT()
        Form.Show()
        Pump()
    End Sub

    Public Shared Sub ResetGlobals()
        gobjCommDB = New clsCommDB.mclsCommDB
        gcnnMate = New OracleConnection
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

    ''' <summary>Presses function key n (1-12, or 13-24 for Shift+F1-F12) on the panel.</summary>
    Public Sub PressKey(ByVal n As Integer)
        Keys.cntFkey_Down_Chk(n)
        Pump()
    End Sub

    ''' <summary>When the next dialog of type T opens, runs answer on it (from inside its modal loop).</summary>
    Public Shared Sub WhenDialog(Of T As Form)(ByVal answer As Action(Of T))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If TypeOf f Is T AndAlso f.Visible Then
                        timer.Stop()
                        timer.Dispose()
                        answer(DirectCast(f, T))
                        Exit Sub
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    Public Shared Sub ClickButton(ByVal dialog As Form, ByVal name As String)
        DirectCast(dialog.Controls.Find(name, True)(0), Button).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Form.IsDisposed Then Form.Close()
        Pump(100)
    End Sub
End Class
