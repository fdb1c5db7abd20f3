Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents chbDGFT_MFD2_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboDGFT2_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboDGFT2_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboDGFT2_Left As System.Windows.Forms.ComboBox
    Friend WithEvents chbDGFT_MFD1_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbDGFT_MFD1_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbDGFT_MFD1_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboDGFT1_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboDGFT1_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboDGFT1_Left As System.Windows.Forms.ComboBox
    Friend WithEvents grpNAV As System.Windows.Forms.GroupBox
    Friend WithEvents chbNAV_MFD4_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbNAV_MFD4_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbNAV_MFD4_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboNAV4_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboNAV4_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboNAV4_Left As System.Windows.Forms.ComboBox
    Friend WithEvents chbNAV_MFD3_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbNAV_MFD3_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbNAV_MFD3_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboNAV3_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboNAV3_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboNAV3_Left As System.Windows.Forms.ComboBox
    Friend WithEvents chbNAV_MFD2_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbNAV_MFD2_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbNAV_MFD2_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboNAV2_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboNAV2_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboNAV2_Left As System.Windows.Forms.ComboBox
    Friend WithEvents chbNAV_MFD1_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbNAV_MFD1_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbNAV_MFD1_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboNAV1_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboNAV1_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboNAV1_Left As System.Windows.Forms.ComboBox
    Friend WithEvents grpA_G As System.Windows.Forms.GroupBox
    Friend WithEvents chbAG_MFD4_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbAG_MFD4_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbAG_MFD4_Left As System.Windows.Forms.CheckBox

End Class
