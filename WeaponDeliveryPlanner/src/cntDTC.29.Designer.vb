Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents cboAG4_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboAG4_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboAG4_Left As System.Windows.Forms.ComboBox
    Friend WithEvents chbAG_MFD3_Right As CheckBox
    Friend WithEvents chbAG_MFD3_Center As CheckBox
    Friend WithEvents chbAG_MFD3_Left As CheckBox
    Friend WithEvents cboAG3_Right As ComboBox
    Friend WithEvents cboAG3_Center As ComboBox
    Friend WithEvents cboAG3_Left As ComboBox
    Friend WithEvents lblMFD2 As Label
    Friend WithEvents chbAG_MFD2_Right As CheckBox
    Friend WithEvents chbAG_MFD2_Center As CheckBox
    Friend WithEvents chbAG_MFD2_Left As CheckBox
    Friend WithEvents cboAG2_Right As ComboBox
    Friend WithEvents cboAG2_Center As ComboBox
    Friend WithEvents cboAG2_Left As ComboBox
    Friend WithEvents lblMFD1 As Label
    Friend WithEvents chbAG_MFD1_Right As CheckBox
    Friend WithEvents chbAG_MFD1_Center As CheckBox
    Friend WithEvents chbAG_MFD1_Left As CheckBox
    Friend WithEvents cboAG1_Right As ComboBox
    Friend WithEvents cboAG1_Center As ComboBox
    Friend WithEvents cboAG1_Left As ComboBox
    Friend WithEvents grpA_A As GroupBox
    Friend WithEvents cboAA1_Left As ComboBox
    Friend WithEvents chbAA_MFD4_Right As CheckBox
    Friend WithEvents chbAA_MFD4_Center As CheckBox
    Friend WithEvents chbAA_MFD4_Left As CheckBox
    Friend WithEvents cboAA4_Right As ComboBox
    Friend WithEvents cboAA4_Center As ComboBox
    Friend WithEvents cboAA4_Left As ComboBox
    Friend WithEvents chbAA_MFD3_Right As CheckBox
    Friend WithEvents chbAA_MFD3_Center As CheckBox
    Friend WithEvents chbAA_MFD3_Left As CheckBox
    Friend WithEvents cboAA3_Right As ComboBox
    Friend WithEvents cboAA3_Center As ComboBox
    Friend WithEvents cboAA3_Left As ComboBox
    Friend WithEvents chbAA_MFD2_Right As CheckBox
    Friend WithEvents chbAA_MFD2_Center As CheckBox
    Friend WithEvents chbAA_MFD2_Left As CheckBox
    Friend WithEvents cboAA2_Right As ComboBox

End Class
