Partial Class cntDTC
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents grpVRPTotal As System.Windows.Forms.GroupBox
    Friend WithEvents grpVIPTotal As System.Windows.Forms.GroupBox
    Friend WithEvents numVIPPUP_BRG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIPPUP_STPTnr As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIPPUP_ELV_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIPPUP_RNG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIPOA1_RNG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIPOA1_STPTnr As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIPOA1_ELV_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIPOA1_BRG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIPOA2_RNG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIPOA2_STPTnr As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIPOA2_ELV_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVIPOA2_BRG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRP_BRG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRP_STPTnr As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRP_ELV_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRP_RNG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPPUP_BRG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPPUP_STPTnr As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPPUP_ELV_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPPUP_RNG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPOA1_RNG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPOA1_STPTnr As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPOA1_ELV_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPOA1_BRG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPOA2_RNG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPOA2_STPTnr As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPOA2_ELV_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVRPOA2_BRG_VAL As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpSJ As System.Windows.Forms.GroupBox
    Friend WithEvents chbSJ_MFD2_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbSJ_MFD2_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbSJ_MFD2_Left As System.Windows.Forms.CheckBox
    Friend WithEvents cboSJ2_Right As System.Windows.Forms.ComboBox
    Friend WithEvents cboSJ2_Center As System.Windows.Forms.ComboBox
    Friend WithEvents cboSJ2_Left As System.Windows.Forms.ComboBox
    Friend WithEvents chbSJ_MFD1_Right As System.Windows.Forms.CheckBox
    Friend WithEvents chbSJ_MFD1_Center As System.Windows.Forms.CheckBox
    Friend WithEvents chbSJ_MFD1_Left As System.Windows.Forms.CheckBox
End Class
