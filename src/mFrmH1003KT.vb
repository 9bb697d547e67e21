' Declares a Windows Forms designer partial class whose fields are the form's filter controls and
' its working state. The controls come as F/T pairs of combo boxes, NnsTextBox boxes and labels
' for the 売上 maker, PS, attribute and zone ranges, with a から label between each pair. The private
' fields and the public XmlData and 抽出条件 fields keep state across the class's other parts.
Imports clsCommDB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Only the maker range has a single From combo box, while the zone range has combo boxes on
    ''' both ends.
    ''' </summary>
    Friend WithEvents cbo売上メーカーF As ComboBox
    Friend WithEvents lbl売上メーカー As Label
    Friend WithEvents lbl売上メーカーF As Label
    Friend WithEvents lbl売上メーカーT As Label
    Friend WithEvents btn売上店舗 As Button
    Friend WithEvents lbl売上PSから As Label
    Friend WithEvents txt売上PST As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上PSF As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上PS As Label
    Friend WithEvents lbl売上属性から As Label
    Friend WithEvents txt売上属性T As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上属性F As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上属性 As Label
    Friend WithEvents txt売上ゾーンT As NnsTextBox.NnsTextBox
    Friend WithEvents txt売上ゾーンF As NnsTextBox.NnsTextBox
    Friend WithEvents lbl売上ゾーンから As Label
    Friend WithEvents cbo売上ゾーンT As ComboBox
    Friend WithEvents cbo売上ゾーンF As ComboBox
    Friend WithEvents lbl売上ゾーン As Label
    Friend WithEvents lbl売上ゾーンF As Label
    Friend WithEvents lbl売上ゾーンT As Label


#Region "    変数ｴﾘｱ"
    '******************************************************************
    '　変数ｴﾘｱ
    '******************************************************************
    Private mblnDBOpen As Boolean

    Private mstrXml画面定義_File As String


    ''' <summary>
    ''' Public, so code outside the form can reach the screen definition data directly.
    ''' </summary>
    Public mXml画面定義 As XmlData

    Private mTxtBox As NnsTextBox.NnsTextBox

    Private mintTag As Integer          ' Contorolの型によって分ける＊＊

    ' モードとコマンドライン固定
    Private mstrCommand As String       ' 処理モード

    ''' <summary>
    ''' Public, so other code can read or set the extraction conditions held by the form.
    ''' </summary>
    Public mudt抽出条件 As 抽出条件

#End Region

End Class
