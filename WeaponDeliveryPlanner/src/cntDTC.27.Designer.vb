Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents chbMSL_MFD4_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbMSL_MFD4_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbMSL_MFD4_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboMSL4_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboMSL4_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboMSL4_Left As System.Windows.Forms.ComboBox
    Friend WithEvents chbMSL_MFD3_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbMSL_MFD3_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbMSL_MFD3_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboMSL3_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboMSL3_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboMSL3_Left As System.Windows.Forms.ComboBox
    Friend WithEvents chbMSL_MFD2_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbMSL_MFD2_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbMSL_MFD2_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboMSL2_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboMSL2_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboMSL2_Left As System.Windows.Forms.ComboBox
    Friend WithEvents chbMSL_MFD1_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbMSL_MFD1_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbMSL_MFD1_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboMSL1_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboMSL1_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboMSL1_Left As System.Windows.Forms.ComboBox
    Friend WithEvents grpDGFT As System.Windows.Forms.GroupBox
    Friend WithEvents chbDGFT_MFD4_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbDGFT_MFD4_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbDGFT_MFD4_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboDGFT4_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboDGFT4_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboDGFT4_Left As System.Windows.Forms.ComboBox
    Friend WithEvents chbDGFT_MFD3_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbDGFT_MFD3_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbDGFT_MFD3_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboDGFT3_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboDGFT3_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboDGFT3_Left As System.Windows.Forms.ComboBox
    Friend WithEvents chbDGFT_MFD2_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbDGFT_MFD2_Center As System.Windows.Forms.CheckBox
End Class
