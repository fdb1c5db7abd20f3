Partial Class cntPopUp
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents pnlDEDData As System.Windows.Forms.Panel
    Friend WithEvents pnlBlocked_3 As System.Windows.Forms.Panel
    Friend WithEvents lblDEDRef As System.Windows.Forms.Label
    Friend WithEvents lblDED_Ref_VRP As System.Windows.Forms.Label
    Friend WithEvents lblDED_Ref_VIP As System.Windows.Forms.Label
    Friend WithEvents pnlDED_Ref_Down As System.Windows.Forms.Panel
    Friend WithEvents lblPUPnmName As System.Windows.Forms.Label

#Region " Windows Form Designer generated code "

    Friend WithEvents lblPUPnm As System.Windows.Forms.Label
    Friend WithEvents lblVRPnmName As System.Windows.Forms.Label
    Friend WithEvents lblVIPnm As System.Windows.Forms.Label
    Friend WithEvents lblDEDData As System.Windows.Forms.Label
    Friend WithEvents lblTargetHUDval As System.Windows.Forms.Label
    Friend WithEvents lblTargetHUD As System.Windows.Forms.Label
    Friend WithEvents lblOA2nmName As System.Windows.Forms.Label
    Friend WithEvents lblOA1nmName As System.Windows.Forms.Label
    Friend WithEvents lblOA1nm As System.Windows.Forms.Label
    Friend WithEvents lblOA2nm As System.Windows.Forms.Label
    Friend WithEvents pnlDED_Ref_Up As System.Windows.Forms.Panel
    Friend WithEvents pnlDEDvip As System.Windows.Forms.Panel
    Friend WithEvents lblVIPwp As System.Windows.Forms.Label
    Friend WithEvents lblVIPelv As System.Windows.Forms.Label
    Friend WithEvents lblVIPrng As System.Windows.Forms.Label
    Friend WithEvents lblVIPbrg As System.Windows.Forms.Label
    Friend WithEvents lblDEDvip_52 As System.Windows.Forms.Label
    Friend WithEvents lblDEDvip_51 As System.Windows.Forms.Label
    Friend WithEvents lblDEDvip_5 As System.Windows.Forms.Label
    Friend WithEvents lblDEDvip_4 As System.Windows.Forms.Label
    Friend WithEvents lblDEDvip_3 As System.Windows.Forms.Label
    Friend WithEvents lblDEDvip_2 As System.Windows.Forms.Label
    Friend WithEvents lblDEDvip_1 As System.Windows.Forms.Label
    Friend WithEvents pnlDEDpup As System.Windows.Forms.Panel
    Friend WithEvents lblPUPwp As System.Windows.Forms.Label
    Friend WithEvents lblDEDpup_2 As System.Windows.Forms.Label
    Friend WithEvents lblPUPrng As System.Windows.Forms.Label
    Friend WithEvents lblPUPbrg As System.Windows.Forms.Label
    Friend WithEvents lblDEDpup_52 As System.Windows.Forms.Label
    Friend WithEvents lblDEDpup_51 As System.Windows.Forms.Label
    Friend WithEvents lblDEDpup_3 As System.Windows.Forms.Label
    Friend WithEvents lblDEDpup_4 As System.Windows.Forms.Label
    Friend WithEvents lblDEDpup_1 As System.Windows.Forms.Label
    Friend WithEvents lblPUPelv As System.Windows.Forms.Label
    Friend WithEvents lblDEDpup_5 As System.Windows.Forms.Label
    Friend WithEvents pnlDEDOA1 As System.Windows.Forms.Panel
    Friend WithEvents lblOA1elv As System.Windows.Forms.Label
    Friend WithEvents lblOA1brg As System.Windows.Forms.Label
    Friend WithEvents lblOA1rng As System.Windows.Forms.Label
    Friend WithEvents lblOA1wp As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA1_52 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA1_51 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA1_5 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA1_1 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA1_3 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA1_4 As System.Windows.Forms.Label
    Friend WithEvents pnlDEDOA2 As System.Windows.Forms.Panel
    Friend WithEvents lblOA2elv As System.Windows.Forms.Label
    Friend WithEvents lblOA2brg As System.Windows.Forms.Label
    Friend WithEvents lblOA2rng As System.Windows.Forms.Label
    Friend WithEvents lblOA2wp As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA2_52 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA2_51 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA2_5 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA2_4 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA2_3 As System.Windows.Forms.Label
    Friend WithEvents lblDEDOA2_1 As System.Windows.Forms.Label
    Friend WithEvents lblTGT_E As System.Windows.Forms.Label
    Friend WithEvents lblTGT_elv As System.Windows.Forms.Label
    Friend WithEvents lblAttackHdg As System.Windows.Forms.Label
    Friend WithEvents lblG As System.Windows.Forms.Label
    Friend WithEvents lblSec1 As System.Windows.Forms.Label
    Friend WithEvents lblTGT_EW As System.Windows.Forms.Label
    Friend WithEvents lblKTS2 As System.Windows.Forms.Label
    Friend WithEvents lblFeet6 As Label
#End Region

End Class
