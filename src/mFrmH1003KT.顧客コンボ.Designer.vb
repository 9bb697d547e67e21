Partial Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    Friend WithEvents cbo入会日付F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分6T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分6F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分5T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分5F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分4T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分4F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分3T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分3F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分2T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分2F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分1T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo自由区分1F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo抽出リストT As System.Windows.Forms.ComboBox
    Friend WithEvents cbo抽出リストF As System.Windows.Forms.ComboBox
    Friend WithEvents cbo商圏T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo商圏F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo担当者T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo担当者F As System.Windows.Forms.ComboBox
    Friend WithEvents cbo加入店舗T As System.Windows.Forms.ComboBox
    Friend WithEvents cbo加入店舗F As System.Windows.Forms.ComboBox
    Friend WithEvents txt期間買上額T As NnsTextBox.NnsTextBox
    Friend WithEvents txt期間買上額F As NnsTextBox.NnsTextBox
    Friend WithEvents txt最終来店日T As NnsTextBox.NnsTextBox
    Friend WithEvents txt最終来店日F As NnsTextBox.NnsTextBox
    Friend WithEvents txt集計期間T As NnsTextBox.NnsTextBox
    Friend WithEvents txt集計期間F As NnsTextBox.NnsTextBox
    Friend WithEvents txt結婚T As NnsTextBox.NnsTextBox
    Friend WithEvents txtランクT As NnsTextBox.NnsTextBox
    Friend WithEvents txtランクF As NnsTextBox.NnsTextBox
    Friend WithEvents txt地区T As NnsTextBox.NnsTextBox
End Class
