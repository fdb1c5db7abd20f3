#Region " Imports "

Imports System.ComponentModel

Imports System.Data.OleDb
Imports NGA.SAFE
Imports WeaponDeliveryPlanner.ModuleConstants
Imports WeaponDeliveryPlanner.Utility
Imports WeaponDeliveryPlanner.GlobalSettings
Imports WeaponDeliveryPlanner.Common
Imports BMS = WeaponDeliveryPlanner.BMS
Imports WeaponDeliveryPlanner.DataModule
Imports System.Drawing.Imaging
Imports System.Threading.Thread
Imports System.Drawing.Printing
Imports System.Runtime.Remoting.Messaging
Imports WeaponDeliveryPlanner.DataAccessLayer
Imports System.Windows.Forms

#End Region

Partial Public Class fclsMain
    Inherits System.Windows.Forms.Form

#Region " Tray Icon Definitions "

#End Region

End Class
