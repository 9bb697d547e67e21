' Stand-ins for the company's custom controls: the byte-limited text box, the header panel and
' the function-key panel (with their 86 variants). Written from how the program calls them.

Namespace NnsTextBox
    ''' <summary>Text box limited to NnsMaxByte bytes (Shift_JIS); NnsErrValue is True while its
    ''' text is over that limit.</summary>
    Public Class NnsTextBox
        Inherits TextBox

        Private Shared ReadOnly SJis As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        Public Property NnsMaxByte As Integer

        Public ReadOnly Property NnsErrValue As Boolean
            Get
                Return NnsMaxByte > 0 AndAlso SJis.GetByteCount(Me.Text) > NnsMaxByte
            End Get
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If NnsMaxByte > 0 AndAlso Not Char.IsControl(e.KeyChar) Then
                Dim rest As String = Me.Text.Remove(Me.SelectionStart, Me.SelectionLength)
                If SJis.GetByteCount(rest & e.KeyChar) > NnsMaxByte Then e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub
    End Class
End Namespace

Namespace WelvolorTextBox
    Public Class WelvolorTextBox
        Inherits TextBox
        ''' <summary>Shared switch the program raises once its screen is ready.</summary>
        Public Shared WelvolorExitCheckSh As Boolean
    End Class
End Namespace

Namespace cntHaedPanel
    ''' <summary>Header: 0 title, 1 program id, 2 version, 3-9 store, terminal and staff
    ''' captions and values.</summary>
    Public Class cntHeadPanel
        Inherits UserControl

        Public mcntHP_NAME(9) As String
        Private ReadOnly lblTitle As New Label()
        Private ReadOnly lblInfo As New Label()
        Private ReadOnly lblUser As New Label()

        Public Sub New()
            Me.BackColor = Color.SteelBlue
            Me.Size = New Size(800, 80)
            lblTitle.SetBounds(0, 8, 800, 36)
            lblTitle.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
            lblTitle.TextAlign = ContentAlignment.MiddleCenter
            lblTitle.Font = New Font(Me.Font.FontFamily, 18, FontStyle.Bold)
            lblTitle.ForeColor = Color.White
            lblInfo.SetBounds(8, 52, 300, 20)
            lblUser.SetBounds(320, 52, 470, 20)
            lblUser.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
            lblUser.TextAlign = ContentAlignment.MiddleRight
            lblInfo.ForeColor = Color.White
            lblUser.ForeColor = Color.White
            Me.Controls.AddRange(New Control() {lblTitle, lblInfo, lblUser})
        End Sub

        Public Sub mcntHP_Init()
            For i As Integer = 0 To 9
                mcntHP_NAME(i) = ""
            Next
            mcntHP_Disp()
        End Sub

        Public Sub mcntHP_Disp()
            lblTitle.Text = mcntHP_NAME(0)
            lblInfo.Text = mcntHP_NAME(1) & "  " & mcntHP_NAME(2)
            lblUser.Text = String.Join(" ", mcntHP_NAME, 3, 7)
        End Sub
    End Class
End Namespace

Namespace cntHaedPanel86
    Public Class cntHeadPanel86
        Inherits cntHaedPanel.cntHeadPanel
    End Class
End Namespace

Namespace cntFkeyPanel
    ''' <summary>Twelve function keys, a message line and a progress bar. Keys 1-12 are F1-F12,
    ''' keys 13-24 the Shift set; index 0 of mcntFPintF_FUNC says the panel is in use.</summary>
    Public Class cntFkeyPanel
        Inherits UserControl

        Public Event cntFkey_Down(ByVal e As Integer)

        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color
        Public mcntFPstrMsg As String = ""
        Public mcntFPintPbar(1) As Integer

        Private ReadOnly btnKey(12) As Button
        Private ReadOnly lblMsg As New Label()
        Private ReadOnly pbar As New ProgressBar()
        Private mintSet As Integer = 0   ' 0: keys 1-12 on show, 12: keys 13-24

        Public Sub New()
            Me.Size = New Size(800, 99)
            lblMsg.SetBounds(4, 4, 560, 22)
            lblMsg.ForeColor = Color.Red
            pbar.SetBounds(570, 4, 220, 18)
            pbar.Visible = False
            Me.Controls.Add(lblMsg)
            Me.Controls.Add(pbar)
            For i As Integer = 1 To 12
                btnKey(i) = New Button()
                btnKey(i).Tag = i
                btnKey(i).TabStop = False
                AddHandler btnKey(i).Click, AddressOf Key_Click
                Me.Controls.Add(btnKey(i))
            Next
            mcntFP_Init()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            If btnKey(1) Is Nothing Then Exit Sub
            Dim w As Integer = (Me.ClientSize.Width - 8) \ 12
            For i As Integer = 1 To 12
                btnKey(i).SetBounds(4 + (i - 1) * w, 30, w - 2, Me.ClientSize.Height - 34)
            Next
        End Sub

        Public Sub mcntFP_Init()
            For i As Integer = 0 To 24
                mcntFPintF_FUNC(i) = False
                mcntFPstrL_NAME(i) = ""
                mcntFPstrB_NAME(i) = ""
                mcntFPcolBColor(i) = SystemColors.Control
                mcntFPcolFColor(i) = SystemColors.ControlText
            Next
            mcntFPstrMsg = ""
            cntsubFP_Disp(1)
        End Sub

        ''' <summary>1: draw keys 1-12; 2: draw keys 13-24; 5: show the message; 6: show the
        ''' progress (mcntFPintPbar(0) maximum, (1) value).</summary>
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)
            Select Case intMode
                Case 1, 2
                    mintSet = If(intMode = 2, 12, 0)
                    For i As Integer = 1 To 12
                        Dim k As Integer = i + mintSet
                        btnKey(i).Text = mcntFPstrL_NAME(k) & vbCrLf & mcntFPstrB_NAME(k)
                        btnKey(i).BackColor = mcntFPcolBColor(k)
                        btnKey(i).ForeColor = mcntFPcolFColor(k)
                        btnKey(i).Enabled = mcntFPintF_FUNC(0) AndAlso mcntFPintF_FUNC(k)
                    Next
                Case 5
                    lblMsg.Text = mcntFPstrMsg
                Case 6
                    pbar.Maximum = Math.Max(mcntFPintPbar(0), 0)
                    pbar.Value = Math.Max(0, Math.Min(mcntFPintPbar(1), pbar.Maximum))
                    pbar.Visible = mcntFPintPbar(0) > 0
            End Select
            Me.Refresh()
        End Sub

        ''' <summary>Key n (1-12) of the set on show was pressed; numbers above 12 name a key of
        ''' the Shift set directly. Raises cntFkey_Down when that key is enabled.</summary>
        Public Sub cntFkey_Down_Chk(ByVal n As Integer)
            Dim k As Integer = If(n > 12, n, n + mintSet)
            If k < 1 OrElse k > 24 Then Exit Sub
            If mcntFPintF_FUNC(0) AndAlso mcntFPintF_FUNC(k) Then RaiseEvent cntFkey_Down(k)
        End Sub

        Private Sub Key_Click(ByVal sender As Object, ByVal e As EventArgs)
            cntFkey_Down_Chk(CInt(DirectCast(sender, Button).Tag))
        End Sub
    End Class
End Namespace

Namespace cntFkeyPanel86
    Public Class cntFkeyPanel86
        Inherits cntFkeyPanel.cntFkeyPanel
    End Class
End Namespace
