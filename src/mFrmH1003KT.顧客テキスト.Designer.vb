Partial Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

#Region ""

    Friend WithEvents txt地区F As NnsTextBox.NnsTextBox
    Friend WithEvents txt職業T As NnsTextBox.NnsTextBox
    Friend WithEvents txt職業F As NnsTextBox.NnsTextBox
    Friend WithEvents txt結婚F As NnsTextBox.NnsTextBox
    Friend WithEvents txt性別T As NnsTextBox.NnsTextBox
    Friend WithEvents txt性別F As NnsTextBox.NnsTextBox
    Friend WithEvents txt入会日付T As NnsTextBox.NnsTextBox
    Friend WithEvents txt入会日付F As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分6T As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分6F As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分5T As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分5F As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分4T As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分4F As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分3T As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分3F As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分2T As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分2F As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分1T As NnsTextBox.NnsTextBox
    Friend WithEvents txt自由区分1F As NnsTextBox.NnsTextBox
    Friend WithEvents txt誕生月T As NnsTextBox.NnsTextBox
    Friend WithEvents txt誕生月F As NnsTextBox.NnsTextBox
    Friend WithEvents txt抽出リストT As NnsTextBox.NnsTextBox
    Friend WithEvents txt抽出リストF As NnsTextBox.NnsTextBox
    Friend WithEvents txt商圏T As NnsTextBox.NnsTextBox
    Friend WithEvents txt商圏F As NnsTextBox.NnsTextBox
    Friend WithEvents txt担当者T As NnsTextBox.NnsTextBox
    Friend WithEvents txt担当者F As NnsTextBox.NnsTextBox
    Friend WithEvents txt加入店舗T As NnsTextBox.NnsTextBox
#End Region

End Class
