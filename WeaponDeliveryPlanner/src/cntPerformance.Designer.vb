<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cntPerformance
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grp1 = New System.Windows.Forms.GroupBox()
        Me.lblCaption1 = New System.Windows.Forms.Label()
        Me.lblAPT_VAL = New System.Windows.Forms.Label()
        Me.lblCaption2 = New System.Windows.Forms.Label()
        Me.cboRWY = New System.Windows.Forms.ComboBox()
        Me.lblCaption3 = New System.Windows.Forms.Label()
        Me.lblElev_Val = New System.Windows.Forms.Label()
        Me.lblCaption4 = New System.Windows.Forms.Label()
        Me.lblRwyLength_Val = New System.Windows.Forms.Label()
        Me.lblCaption5 = New System.Windows.Forms.Label()
        Me.lblRwyHdg_Val = New System.Windows.Forms.Label()
        Me.lblCaption6 = New System.Windows.Forms.Label()
        Me.txtTemp = New System.Windows.Forms.TextBox()
        Me.lblCaption7 = New System.Windows.Forms.Label()
        Me.txtWindDir = New System.Windows.Forms.TextBox()
        Me.lblCaption8 = New System.Windows.Forms.Label()
        Me.txtWindSpd = New System.Windows.Forms.TextBox()
        Me.lblCaption9 = New System.Windows.Forms.Label()
        Me.txtQNH_Hpa = New System.Windows.Forms.TextBox()
        Me.lblCaption10 = New System.Windows.Forms.Label()
        Me.lblQNH_Inch_Val = New System.Windows.Forms.Label()
        Me.lblCaption11 = New System.Windows.Forms.Label()
        Me.lblPressAlt_Val = New System.Windows.Forms.Label()
        Me.lblCaption12 = New System.Windows.Forms.Label()
        Me.lblHeadwind_Val = New System.Windows.Forms.Label()
        Me.grp2 = New System.Windows.Forms.GroupBox()
        Me.lblCaption13 = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblCaption14 = New System.Windows.Forms.Label()
        Me.lblPowerPlant_val = New System.Windows.Forms.Label()
        Me.lblCaption15 = New System.Windows.Forms.Label()
        Me.lblDry_Val = New System.Windows.Forms.Label()
        Me.lblCaption16 = New System.Windows.Forms.Label()
        Me.lblMaxPower_Val = New System.Windows.Forms.Label()
        Me.lblCaption17 = New System.Windows.Forms.Label()
        Me.lblSolderaP_Val = New System.Windows.Forms.Label()
        Me.lblCaption18 = New System.Windows.Forms.Label()
        Me.lblEmpty_Val = New System.Windows.Forms.Label()
        Me.lblCaption19 = New System.Windows.Forms.Label()
        Me.lblMax_Val = New System.Windows.Forms.Label()
        Me.lblCaption20 = New System.Windows.Forms.Label()
        Me.lblLoadout_Val = New System.Windows.Forms.Label()
        Me.lblCaption21 = New System.Windows.Forms.Label()
        Me.lblDrag_Val = New System.Windows.Forms.Label()
        Me.lblCaption22 = New System.Windows.Forms.Label()
        Me.lblFuel_val = New System.Windows.Forms.Label()
        Me.lblCaption23 = New System.Windows.Forms.Label()
        Me.numTaxiFuel = New System.Windows.Forms.NumericUpDown()
        Me.lblCaption24 = New System.Windows.Forms.Label()
        Me.lblBlockFuel_Val = New System.Windows.Forms.Label()
        Me.lblCaption25 = New System.Windows.Forms.Label()
        Me.lblGross_Val = New System.Windows.Forms.Label()
        Me.btnLoadout = New System.Windows.Forms.Button()
        Me.grp3 = New System.Windows.Forms.GroupBox()
        Me.lblCaption26 = New System.Windows.Forms.Label()
        Me.cboPitch = New System.Windows.Forms.ComboBox()
        Me.lblCaption27 = New System.Windows.Forms.Label()
        Me.cboPower = New System.Windows.Forms.ComboBox()
        Me.lblCaption28 = New System.Windows.Forms.Label()
        Me.lblTOFactor_Val = New System.Windows.Forms.Label()
        Me.lblCaption29 = New System.Windows.Forms.Label()
        Me.lblTakeoff_Val = New System.Windows.Forms.Label()
        Me.lblCaption30 = New System.Windows.Forms.Label()
        Me.lblRotate_Val = New System.Windows.Forms.Label()
        Me.lblCaption31 = New System.Windows.Forms.Label()
        Me.lblRefusal_Val = New System.Windows.Forms.Label()
        Me.grp4 = New System.Windows.Forms.GroupBox()
        Me.lblCaption32 = New System.Windows.Forms.Label()
        Me.txtCruiseAlt = New System.Windows.Forms.TextBox()
        Me.lblCaption33 = New System.Windows.Forms.Label()
        Me.lblClimbSoldera_Val = New System.Windows.Forms.Label()
        Me.lblCaption34 = New System.Windows.Forms.Label()
        Me.lblClimbAB_Val = New System.Windows.Forms.Label()
        Me.lblCaption35 = New System.Windows.Forms.Label()
        Me.lblClimbDist_Val = New System.Windows.Forms.Label()
        Me.lblCaption36 = New System.Windows.Forms.Label()
        Me.lblClimbTime_Val = New System.Windows.Forms.Label()
        Me.lblCaption37 = New System.Windows.Forms.Label()
        Me.lblClimbFuel_Val = New System.Windows.Forms.Label()
        Me.lblCaption38 = New System.Windows.Forms.Label()
        Me.lblCeiling_Val = New System.Windows.Forms.Label()
        Me.lblCaption39 = New System.Windows.Forms.Label()
        Me.lblOptAlt_Val = New System.Windows.Forms.Label()
        Me.lblCaption40 = New System.Windows.Forms.Label()
        Me.lblOptMach_Val = New System.Windows.Forms.Label()
        Me.lblCaption41 = New System.Windows.Forms.Label()
        Me.numTurnG = New System.Windows.Forms.NumericUpDown()
        Me.lblCaption42 = New System.Windows.Forms.Label()
        Me.txtTurnCAS = New System.Windows.Forms.TextBox()
        Me.lblCaption43 = New System.Windows.Forms.Label()
        Me.lblTurnRadius_Val = New System.Windows.Forms.Label()
        '
        'grp1
        '
        Me.grp1.Location = New System.Drawing.Point(10, 10)
        Me.grp1.Name = "grp1"
        Me.grp1.Size = New System.Drawing.Size(305, 354)
        Me.grp1.Text = "Airport"
        Me.lblCaption1.Location = New System.Drawing.Point(8, 25)
        Me.lblCaption1.Name = "lblCaption1"
        Me.lblCaption1.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption1.Text = "Airport"
        '
        'lblAPT_VAL
        '
        Me.lblAPT_VAL.Location = New System.Drawing.Point(150, 22)
        Me.lblAPT_VAL.Name = "lblAPT_VAL"
        Me.lblAPT_VAL.Size = New System.Drawing.Size(145, 20)
        Me.lblAPT_VAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption2.Location = New System.Drawing.Point(8, 52)
        Me.lblCaption2.Name = "lblCaption2"
        Me.lblCaption2.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption2.Text = "Runway"
        '
        'cboRWY
        '
        Me.cboRWY.Location = New System.Drawing.Point(150, 49)
        Me.cboRWY.Name = "cboRWY"
        Me.cboRWY.Size = New System.Drawing.Size(145, 23)
        Me.cboRWY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblCaption3.Location = New System.Drawing.Point(8, 79)
        Me.lblCaption3.Name = "lblCaption3"
        Me.lblCaption3.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption3.Text = "Elevation"
        '
        'lblElev_Val
        '
        Me.lblElev_Val.Location = New System.Drawing.Point(150, 76)
        Me.lblElev_Val.Name = "lblElev_Val"
        Me.lblElev_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblElev_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption4.Location = New System.Drawing.Point(8, 106)
        Me.lblCaption4.Name = "lblCaption4"
        Me.lblCaption4.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption4.Text = "Runway length"
        '
        'lblRwyLength_Val
        '
        Me.lblRwyLength_Val.Location = New System.Drawing.Point(150, 103)
        Me.lblRwyLength_Val.Name = "lblRwyLength_Val"
        Me.lblRwyLength_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblRwyLength_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption5.Location = New System.Drawing.Point(8, 133)
        Me.lblCaption5.Name = "lblCaption5"
        Me.lblCaption5.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption5.Text = "Runway heading"
        '
        'lblRwyHdg_Val
        '
        Me.lblRwyHdg_Val.Location = New System.Drawing.Point(150, 130)
        Me.lblRwyHdg_Val.Name = "lblRwyHdg_Val"
        Me.lblRwyHdg_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblRwyHdg_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption6.Location = New System.Drawing.Point(8, 160)
        Me.lblCaption6.Name = "lblCaption6"
        Me.lblCaption6.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption6.Text = "Temperature (°C)"
        '
        'txtTemp
        '
        Me.txtTemp.Location = New System.Drawing.Point(150, 157)
        Me.txtTemp.Name = "txtTemp"
        Me.txtTemp.Size = New System.Drawing.Size(145, 23)
        Me.txtTemp.Text = "15"
        Me.lblCaption7.Location = New System.Drawing.Point(8, 187)
        Me.lblCaption7.Name = "lblCaption7"
        Me.lblCaption7.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption7.Text = "Wind direction"
        '
        'txtWindDir
        '
        Me.txtWindDir.Location = New System.Drawing.Point(150, 184)
        Me.txtWindDir.Name = "txtWindDir"
        Me.txtWindDir.Size = New System.Drawing.Size(145, 23)
        Me.txtWindDir.Text = "0"
        Me.lblCaption8.Location = New System.Drawing.Point(8, 214)
        Me.lblCaption8.Name = "lblCaption8"
        Me.lblCaption8.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption8.Text = "Wind speed (kt)"
        '
        'txtWindSpd
        '
        Me.txtWindSpd.Location = New System.Drawing.Point(150, 211)
        Me.txtWindSpd.Name = "txtWindSpd"
        Me.txtWindSpd.Size = New System.Drawing.Size(145, 23)
        Me.txtWindSpd.Text = "0"
        Me.lblCaption9.Location = New System.Drawing.Point(8, 241)
        Me.lblCaption9.Name = "lblCaption9"
        Me.lblCaption9.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption9.Text = "QNH (hPa)"
        '
        'txtQNH_Hpa
        '
        Me.txtQNH_Hpa.Location = New System.Drawing.Point(150, 238)
        Me.txtQNH_Hpa.Name = "txtQNH_Hpa"
        Me.txtQNH_Hpa.Size = New System.Drawing.Size(145, 23)
        Me.txtQNH_Hpa.Text = "1013"
        Me.lblCaption10.Location = New System.Drawing.Point(8, 268)
        Me.lblCaption10.Name = "lblCaption10"
        Me.lblCaption10.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption10.Text = "QNH (inHg)"
        '
        'lblQNH_Inch_Val
        '
        Me.lblQNH_Inch_Val.Location = New System.Drawing.Point(150, 265)
        Me.lblQNH_Inch_Val.Name = "lblQNH_Inch_Val"
        Me.lblQNH_Inch_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblQNH_Inch_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblQNH_Inch_Val.Text = "29.92"
        Me.lblCaption11.Location = New System.Drawing.Point(8, 295)
        Me.lblCaption11.Name = "lblCaption11"
        Me.lblCaption11.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption11.Text = "Pressure altitude"
        '
        'lblPressAlt_Val
        '
        Me.lblPressAlt_Val.Location = New System.Drawing.Point(150, 292)
        Me.lblPressAlt_Val.Name = "lblPressAlt_Val"
        Me.lblPressAlt_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblPressAlt_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption12.Location = New System.Drawing.Point(8, 322)
        Me.lblCaption12.Name = "lblCaption12"
        Me.lblCaption12.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption12.Text = "Headwind"
        '
        'lblHeadwind_Val
        '
        Me.lblHeadwind_Val.Location = New System.Drawing.Point(150, 319)
        Me.lblHeadwind_Val.Name = "lblHeadwind_Val"
        Me.lblHeadwind_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblHeadwind_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp2
        '
        Me.grp2.Location = New System.Drawing.Point(325, 10)
        Me.grp2.Name = "grp2"
        Me.grp2.Size = New System.Drawing.Size(305, 408)
        Me.grp2.Text = "Aircraft"
        Me.lblCaption13.Location = New System.Drawing.Point(8, 25)
        Me.lblCaption13.Name = "lblCaption13"
        Me.lblCaption13.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption13.Text = "Type"
        '
        'cboType
        '
        Me.cboType.Location = New System.Drawing.Point(150, 22)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(145, 23)
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblCaption14.Location = New System.Drawing.Point(8, 52)
        Me.lblCaption14.Name = "lblCaption14"
        Me.lblCaption14.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption14.Text = "Power plant"
        '
        'lblPowerPlant_val
        '
        Me.lblPowerPlant_val.Location = New System.Drawing.Point(150, 49)
        Me.lblPowerPlant_val.Name = "lblPowerPlant_val"
        Me.lblPowerPlant_val.Size = New System.Drawing.Size(145, 20)
        Me.lblPowerPlant_val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption15.Location = New System.Drawing.Point(8, 79)
        Me.lblCaption15.Name = "lblCaption15"
        Me.lblCaption15.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption15.Text = "Dry thrust"
        '
        'lblDry_Val
        '
        Me.lblDry_Val.Location = New System.Drawing.Point(150, 76)
        Me.lblDry_Val.Name = "lblDry_Val"
        Me.lblDry_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblDry_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption16.Location = New System.Drawing.Point(8, 106)
        Me.lblCaption16.Name = "lblCaption16"
        Me.lblCaption16.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption16.Text = "Max thrust"
        '
        'lblMaxPower_Val
        '
        Me.lblMaxPower_Val.Location = New System.Drawing.Point(150, 103)
        Me.lblMaxPower_Val.Name = "lblMaxPower_Val"
        Me.lblMaxPower_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblMaxPower_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption17.Location = New System.Drawing.Point(8, 133)
        Me.lblCaption17.Name = "lblCaption17"
        Me.lblCaption17.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption17.Text = "SOLDERA power"
        '
        'lblSolderaP_Val
        '
        Me.lblSolderaP_Val.Location = New System.Drawing.Point(150, 130)
        Me.lblSolderaP_Val.Name = "lblSolderaP_Val"
        Me.lblSolderaP_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblSolderaP_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption18.Location = New System.Drawing.Point(8, 160)
        Me.lblCaption18.Name = "lblCaption18"
        Me.lblCaption18.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption18.Text = "Empty weight"
        '
        'lblEmpty_Val
        '
        Me.lblEmpty_Val.Location = New System.Drawing.Point(150, 157)
        Me.lblEmpty_Val.Name = "lblEmpty_Val"
        Me.lblEmpty_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblEmpty_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption19.Location = New System.Drawing.Point(8, 187)
        Me.lblCaption19.Name = "lblCaption19"
        Me.lblCaption19.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption19.Text = "Max weight"
        '
        'lblMax_Val
        '
        Me.lblMax_Val.Location = New System.Drawing.Point(150, 184)
        Me.lblMax_Val.Name = "lblMax_Val"
        Me.lblMax_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblMax_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption20.Location = New System.Drawing.Point(8, 214)
        Me.lblCaption20.Name = "lblCaption20"
        Me.lblCaption20.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption20.Text = "Loadout weight"
        '
        'lblLoadout_Val
        '
        Me.lblLoadout_Val.Location = New System.Drawing.Point(150, 211)
        Me.lblLoadout_Val.Name = "lblLoadout_Val"
        Me.lblLoadout_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblLoadout_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLoadout_Val.Text = "0"
        Me.lblCaption21.Location = New System.Drawing.Point(8, 241)
        Me.lblCaption21.Name = "lblCaption21"
        Me.lblCaption21.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption21.Text = "Drag index"
        '
        'lblDrag_Val
        '
        Me.lblDrag_Val.Location = New System.Drawing.Point(150, 238)
        Me.lblDrag_Val.Name = "lblDrag_Val"
        Me.lblDrag_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblDrag_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDrag_Val.Text = "0"
        Me.lblCaption22.Location = New System.Drawing.Point(8, 268)
        Me.lblCaption22.Name = "lblCaption22"
        Me.lblCaption22.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption22.Text = "Take-off fuel"
        '
        'lblFuel_val
        '
        Me.lblFuel_val.Location = New System.Drawing.Point(150, 265)
        Me.lblFuel_val.Name = "lblFuel_val"
        Me.lblFuel_val.Size = New System.Drawing.Size(145, 20)
        Me.lblFuel_val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption23.Location = New System.Drawing.Point(8, 295)
        Me.lblCaption23.Name = "lblCaption23"
        Me.lblCaption23.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption23.Text = "Taxi fuel"
        '
        'numTaxiFuel
        '
        Me.numTaxiFuel.Location = New System.Drawing.Point(150, 292)
        Me.numTaxiFuel.Name = "numTaxiFuel"
        Me.numTaxiFuel.Size = New System.Drawing.Size(145, 23)
        Me.numTaxiFuel.Increment = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numTaxiFuel.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.lblCaption24.Location = New System.Drawing.Point(8, 322)
        Me.lblCaption24.Name = "lblCaption24"
        Me.lblCaption24.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption24.Text = "Block fuel"
        '
        'lblBlockFuel_Val
        '
        Me.lblBlockFuel_Val.Location = New System.Drawing.Point(150, 319)
        Me.lblBlockFuel_Val.Name = "lblBlockFuel_Val"
        Me.lblBlockFuel_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblBlockFuel_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption25.Location = New System.Drawing.Point(8, 349)
        Me.lblCaption25.Name = "lblCaption25"
        Me.lblCaption25.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption25.Text = "Gross weight"
        '
        'lblGross_Val
        '
        Me.lblGross_Val.Location = New System.Drawing.Point(150, 346)
        Me.lblGross_Val.Name = "lblGross_Val"
        Me.lblGross_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblGross_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLoadout
        '
        Me.btnLoadout.Location = New System.Drawing.Point(150, 373)
        Me.btnLoadout.Name = "btnLoadout"
        Me.btnLoadout.Size = New System.Drawing.Size(145, 23)
        Me.btnLoadout.Text = "Loadout"
        '
        'grp3
        '
        Me.grp3.Location = New System.Drawing.Point(640, 10)
        Me.grp3.Name = "grp3"
        Me.grp3.Size = New System.Drawing.Size(305, 192)
        Me.grp3.Text = "Take-off"
        Me.lblCaption26.Location = New System.Drawing.Point(8, 25)
        Me.lblCaption26.Name = "lblCaption26"
        Me.lblCaption26.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption26.Text = "Pitch"
        '
        'cboPitch
        '
        Me.cboPitch.Location = New System.Drawing.Point(150, 22)
        Me.cboPitch.Name = "cboPitch"
        Me.cboPitch.Size = New System.Drawing.Size(145, 23)
        Me.cboPitch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblCaption27.Location = New System.Drawing.Point(8, 52)
        Me.lblCaption27.Name = "lblCaption27"
        Me.lblCaption27.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption27.Text = "Power"
        '
        'cboPower
        '
        Me.cboPower.Location = New System.Drawing.Point(150, 49)
        Me.cboPower.Name = "cboPower"
        Me.cboPower.Size = New System.Drawing.Size(145, 23)
        Me.cboPower.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblCaption28.Location = New System.Drawing.Point(8, 79)
        Me.lblCaption28.Name = "lblCaption28"
        Me.lblCaption28.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption28.Text = "Take-off factor"
        '
        'lblTOFactor_Val
        '
        Me.lblTOFactor_Val.Location = New System.Drawing.Point(150, 76)
        Me.lblTOFactor_Val.Name = "lblTOFactor_Val"
        Me.lblTOFactor_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblTOFactor_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption29.Location = New System.Drawing.Point(8, 106)
        Me.lblCaption29.Name = "lblCaption29"
        Me.lblCaption29.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption29.Text = "Take-off speed"
        '
        'lblTakeoff_Val
        '
        Me.lblTakeoff_Val.Location = New System.Drawing.Point(150, 103)
        Me.lblTakeoff_Val.Name = "lblTakeoff_Val"
        Me.lblTakeoff_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblTakeoff_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption30.Location = New System.Drawing.Point(8, 133)
        Me.lblCaption30.Name = "lblCaption30"
        Me.lblCaption30.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption30.Text = "Rotation speed"
        '
        'lblRotate_Val
        '
        Me.lblRotate_Val.Location = New System.Drawing.Point(150, 130)
        Me.lblRotate_Val.Name = "lblRotate_Val"
        Me.lblRotate_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblRotate_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption31.Location = New System.Drawing.Point(8, 160)
        Me.lblCaption31.Name = "lblCaption31"
        Me.lblCaption31.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption31.Text = "Refusal speed"
        '
        'lblRefusal_Val
        '
        Me.lblRefusal_Val.Location = New System.Drawing.Point(150, 157)
        Me.lblRefusal_Val.Name = "lblRefusal_Val"
        Me.lblRefusal_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblRefusal_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp4
        '
        Me.grp4.Location = New System.Drawing.Point(955, 10)
        Me.grp4.Name = "grp4"
        Me.grp4.Size = New System.Drawing.Size(305, 354)
        Me.grp4.Text = "Climb / cruise"
        Me.lblCaption32.Location = New System.Drawing.Point(8, 25)
        Me.lblCaption32.Name = "lblCaption32"
        Me.lblCaption32.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption32.Text = "Cruise altitude"
        '
        'txtCruiseAlt
        '
        Me.txtCruiseAlt.Location = New System.Drawing.Point(150, 22)
        Me.txtCruiseAlt.Name = "txtCruiseAlt"
        Me.txtCruiseAlt.Size = New System.Drawing.Size(145, 23)
        Me.txtCruiseAlt.Text = "25000"
        Me.lblCaption33.Location = New System.Drawing.Point(8, 52)
        Me.lblCaption33.Name = "lblCaption33"
        Me.lblCaption33.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption33.Text = "Climb SOLDERA"
        '
        'lblClimbSoldera_Val
        '
        Me.lblClimbSoldera_Val.Location = New System.Drawing.Point(150, 49)
        Me.lblClimbSoldera_Val.Name = "lblClimbSoldera_Val"
        Me.lblClimbSoldera_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblClimbSoldera_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption34.Location = New System.Drawing.Point(8, 79)
        Me.lblCaption34.Name = "lblCaption34"
        Me.lblCaption34.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption34.Text = "Climb AB"
        '
        'lblClimbAB_Val
        '
        Me.lblClimbAB_Val.Location = New System.Drawing.Point(150, 76)
        Me.lblClimbAB_Val.Name = "lblClimbAB_Val"
        Me.lblClimbAB_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblClimbAB_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption35.Location = New System.Drawing.Point(8, 106)
        Me.lblCaption35.Name = "lblCaption35"
        Me.lblCaption35.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption35.Text = "Distance SOLDERA / AB"
        '
        'lblClimbDist_Val
        '
        Me.lblClimbDist_Val.Location = New System.Drawing.Point(150, 103)
        Me.lblClimbDist_Val.Name = "lblClimbDist_Val"
        Me.lblClimbDist_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblClimbDist_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption36.Location = New System.Drawing.Point(8, 133)
        Me.lblCaption36.Name = "lblCaption36"
        Me.lblCaption36.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption36.Text = "Time SOLDERA / AB"
        '
        'lblClimbTime_Val
        '
        Me.lblClimbTime_Val.Location = New System.Drawing.Point(150, 130)
        Me.lblClimbTime_Val.Name = "lblClimbTime_Val"
        Me.lblClimbTime_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblClimbTime_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption37.Location = New System.Drawing.Point(8, 160)
        Me.lblCaption37.Name = "lblCaption37"
        Me.lblCaption37.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption37.Text = "Fuel SOLDERA / AB"
        '
        'lblClimbFuel_Val
        '
        Me.lblClimbFuel_Val.Location = New System.Drawing.Point(150, 157)
        Me.lblClimbFuel_Val.Name = "lblClimbFuel_Val"
        Me.lblClimbFuel_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblClimbFuel_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption38.Location = New System.Drawing.Point(8, 187)
        Me.lblCaption38.Name = "lblCaption38"
        Me.lblCaption38.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption38.Text = "Cruise ceiling"
        '
        'lblCeiling_Val
        '
        Me.lblCeiling_Val.Location = New System.Drawing.Point(150, 184)
        Me.lblCeiling_Val.Name = "lblCeiling_Val"
        Me.lblCeiling_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblCeiling_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption39.Location = New System.Drawing.Point(8, 214)
        Me.lblCaption39.Name = "lblCaption39"
        Me.lblCaption39.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption39.Text = "Optimum altitude"
        '
        'lblOptAlt_Val
        '
        Me.lblOptAlt_Val.Location = New System.Drawing.Point(150, 211)
        Me.lblOptAlt_Val.Name = "lblOptAlt_Val"
        Me.lblOptAlt_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblOptAlt_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption40.Location = New System.Drawing.Point(8, 241)
        Me.lblCaption40.Name = "lblCaption40"
        Me.lblCaption40.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption40.Text = "Optimum Mach"
        '
        'lblOptMach_Val
        '
        Me.lblOptMach_Val.Location = New System.Drawing.Point(150, 238)
        Me.lblOptMach_Val.Name = "lblOptMach_Val"
        Me.lblOptMach_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblOptMach_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCaption41.Location = New System.Drawing.Point(8, 268)
        Me.lblCaption41.Name = "lblCaption41"
        Me.lblCaption41.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption41.Text = "Turn g"
        '
        'numTurnG
        '
        Me.numTurnG.Location = New System.Drawing.Point(150, 265)
        Me.numTurnG.Name = "numTurnG"
        Me.numTurnG.Size = New System.Drawing.Size(145, 23)
        Me.numTurnG.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.numTurnG.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTurnG.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.lblCaption42.Location = New System.Drawing.Point(8, 295)
        Me.lblCaption42.Name = "lblCaption42"
        Me.lblCaption42.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption42.Text = "Turn CAS (kt)"
        '
        'txtTurnCAS
        '
        Me.txtTurnCAS.Location = New System.Drawing.Point(150, 292)
        Me.txtTurnCAS.Name = "txtTurnCAS"
        Me.txtTurnCAS.Size = New System.Drawing.Size(145, 23)
        Me.txtTurnCAS.Text = "350"
        Me.lblCaption43.Location = New System.Drawing.Point(8, 322)
        Me.lblCaption43.Name = "lblCaption43"
        Me.lblCaption43.Size = New System.Drawing.Size(140, 20)
        Me.lblCaption43.Text = "Turn radius (ft)"
        '
        'lblTurnRadius_Val
        '
        Me.lblTurnRadius_Val.Location = New System.Drawing.Point(150, 319)
        Me.lblTurnRadius_Val.Name = "lblTurnRadius_Val"
        Me.lblTurnRadius_Val.Size = New System.Drawing.Size(145, 20)
        Me.lblTurnRadius_Val.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cntPerformance
        '
        Me.Controls.Add(Me.grp1)
        Me.grp1.Controls.Add(Me.lblCaption1)
        Me.grp1.Controls.Add(Me.lblAPT_VAL)
        Me.grp1.Controls.Add(Me.lblCaption2)
        Me.grp1.Controls.Add(Me.cboRWY)
        Me.grp1.Controls.Add(Me.lblCaption3)
        Me.grp1.Controls.Add(Me.lblElev_Val)
        Me.grp1.Controls.Add(Me.lblCaption4)
        Me.grp1.Controls.Add(Me.lblRwyLength_Val)
        Me.grp1.Controls.Add(Me.lblCaption5)
        Me.grp1.Controls.Add(Me.lblRwyHdg_Val)
        Me.grp1.Controls.Add(Me.lblCaption6)
        Me.grp1.Controls.Add(Me.txtTemp)
        Me.grp1.Controls.Add(Me.lblCaption7)
        Me.grp1.Controls.Add(Me.txtWindDir)
        Me.grp1.Controls.Add(Me.lblCaption8)
        Me.grp1.Controls.Add(Me.txtWindSpd)
        Me.grp1.Controls.Add(Me.lblCaption9)
        Me.grp1.Controls.Add(Me.txtQNH_Hpa)
        Me.grp1.Controls.Add(Me.lblCaption10)
        Me.grp1.Controls.Add(Me.lblQNH_Inch_Val)
        Me.grp1.Controls.Add(Me.lblCaption11)
        Me.grp1.Controls.Add(Me.lblPressAlt_Val)
        Me.grp1.Controls.Add(Me.lblCaption12)
        Me.grp1.Controls.Add(Me.lblHeadwind_Val)
        Me.Controls.Add(Me.grp2)
        Me.grp2.Controls.Add(Me.lblCaption13)
        Me.grp2.Controls.Add(Me.cboType)
        Me.grp2.Controls.Add(Me.lblCaption14)
        Me.grp2.Controls.Add(Me.lblPowerPlant_val)
        Me.grp2.Controls.Add(Me.lblCaption15)
        Me.grp2.Controls.Add(Me.lblDry_Val)
        Me.grp2.Controls.Add(Me.lblCaption16)
        Me.grp2.Controls.Add(Me.lblMaxPower_Val)
        Me.grp2.Controls.Add(Me.lblCaption17)
        Me.grp2.Controls.Add(Me.lblSolderaP_Val)
        Me.grp2.Controls.Add(Me.lblCaption18)
        Me.grp2.Controls.Add(Me.lblEmpty_Val)
        Me.grp2.Controls.Add(Me.lblCaption19)
        Me.grp2.Controls.Add(Me.lblMax_Val)
        Me.grp2.Controls.Add(Me.lblCaption20)
        Me.grp2.Controls.Add(Me.lblLoadout_Val)
        Me.grp2.Controls.Add(Me.lblCaption21)
        Me.grp2.Controls.Add(Me.lblDrag_Val)
        Me.grp2.Controls.Add(Me.lblCaption22)
        Me.grp2.Controls.Add(Me.lblFuel_val)
        Me.grp2.Controls.Add(Me.lblCaption23)
        Me.grp2.Controls.Add(Me.numTaxiFuel)
        Me.grp2.Controls.Add(Me.lblCaption24)
        Me.grp2.Controls.Add(Me.lblBlockFuel_Val)
        Me.grp2.Controls.Add(Me.lblCaption25)
        Me.grp2.Controls.Add(Me.lblGross_Val)
        Me.grp2.Controls.Add(Me.btnLoadout)
        Me.Controls.Add(Me.grp3)
        Me.grp3.Controls.Add(Me.lblCaption26)
        Me.grp3.Controls.Add(Me.cboPitch)
        Me.grp3.Controls.Add(Me.lblCaption27)
        Me.grp3.Controls.Add(Me.cboPower)
        Me.grp3.Controls.Add(Me.lblCaption28)
        Me.grp3.Controls.Add(Me.lblTOFactor_Val)
        Me.grp3.Controls.Add(Me.lblCaption29)
        Me.grp3.Controls.Add(Me.lblTakeoff_Val)
        Me.grp3.Controls.Add(Me.lblCaption30)
        Me.grp3.Controls.Add(Me.lblRotate_Val)
        Me.grp3.Controls.Add(Me.lblCaption31)
        Me.grp3.Controls.Add(Me.lblRefusal_Val)
        Me.Controls.Add(Me.grp4)
        Me.grp4.Controls.Add(Me.lblCaption32)
        Me.grp4.Controls.Add(Me.txtCruiseAlt)
        Me.grp4.Controls.Add(Me.lblCaption33)
        Me.grp4.Controls.Add(Me.lblClimbSoldera_Val)
        Me.grp4.Controls.Add(Me.lblCaption34)
        Me.grp4.Controls.Add(Me.lblClimbAB_Val)
        Me.grp4.Controls.Add(Me.lblCaption35)
        Me.grp4.Controls.Add(Me.lblClimbDist_Val)
        Me.grp4.Controls.Add(Me.lblCaption36)
        Me.grp4.Controls.Add(Me.lblClimbTime_Val)
        Me.grp4.Controls.Add(Me.lblCaption37)
        Me.grp4.Controls.Add(Me.lblClimbFuel_Val)
        Me.grp4.Controls.Add(Me.lblCaption38)
        Me.grp4.Controls.Add(Me.lblCeiling_Val)
        Me.grp4.Controls.Add(Me.lblCaption39)
        Me.grp4.Controls.Add(Me.lblOptAlt_Val)
        Me.grp4.Controls.Add(Me.lblCaption40)
        Me.grp4.Controls.Add(Me.lblOptMach_Val)
        Me.grp4.Controls.Add(Me.lblCaption41)
        Me.grp4.Controls.Add(Me.numTurnG)
        Me.grp4.Controls.Add(Me.lblCaption42)
        Me.grp4.Controls.Add(Me.txtTurnCAS)
        Me.grp4.Controls.Add(Me.lblCaption43)
        Me.grp4.Controls.Add(Me.lblTurnRadius_Val)
        Me.Name = "cntPerformance"
        Me.Size = New System.Drawing.Size(1270, 718)
    End Sub
    Friend WithEvents grp1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCaption1 As System.Windows.Forms.Label
    Friend WithEvents lblAPT_VAL As System.Windows.Forms.Label
    Friend WithEvents lblCaption2 As System.Windows.Forms.Label
    Friend WithEvents cboRWY As System.Windows.Forms.ComboBox
    Friend WithEvents lblCaption3 As System.Windows.Forms.Label
    Friend WithEvents lblElev_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption4 As System.Windows.Forms.Label
    Friend WithEvents lblRwyLength_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption5 As System.Windows.Forms.Label
    Friend WithEvents lblRwyHdg_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption6 As System.Windows.Forms.Label
    Friend WithEvents txtTemp As System.Windows.Forms.TextBox
    Friend WithEvents lblCaption7 As System.Windows.Forms.Label
    Friend WithEvents txtWindDir As System.Windows.Forms.TextBox
    Friend WithEvents lblCaption8 As System.Windows.Forms.Label
    Friend WithEvents txtWindSpd As System.Windows.Forms.TextBox
    Friend WithEvents lblCaption9 As System.Windows.Forms.Label
    Friend WithEvents txtQNH_Hpa As System.Windows.Forms.TextBox
    Friend WithEvents lblCaption10 As System.Windows.Forms.Label
    Friend WithEvents lblQNH_Inch_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption11 As System.Windows.Forms.Label
    Friend WithEvents lblPressAlt_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption12 As System.Windows.Forms.Label
    Friend WithEvents lblHeadwind_Val As System.Windows.Forms.Label
    Friend WithEvents grp2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCaption13 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblCaption14 As System.Windows.Forms.Label
    Friend WithEvents lblPowerPlant_val As System.Windows.Forms.Label
    Friend WithEvents lblCaption15 As System.Windows.Forms.Label
    Friend WithEvents lblDry_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption16 As System.Windows.Forms.Label
    Friend WithEvents lblMaxPower_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption17 As System.Windows.Forms.Label
    Friend WithEvents lblSolderaP_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption18 As System.Windows.Forms.Label
    Friend WithEvents lblEmpty_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption19 As System.Windows.Forms.Label
    Friend WithEvents lblMax_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption20 As System.Windows.Forms.Label
    Friend WithEvents lblLoadout_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption21 As System.Windows.Forms.Label
    Friend WithEvents lblDrag_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption22 As System.Windows.Forms.Label
    Friend WithEvents lblFuel_val As System.Windows.Forms.Label
    Friend WithEvents lblCaption23 As System.Windows.Forms.Label
    Friend WithEvents numTaxiFuel As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCaption24 As System.Windows.Forms.Label
    Friend WithEvents lblBlockFuel_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption25 As System.Windows.Forms.Label
    Friend WithEvents lblGross_Val As System.Windows.Forms.Label
    Friend WithEvents btnLoadout As System.Windows.Forms.Button
    Friend WithEvents grp3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCaption26 As System.Windows.Forms.Label
    Friend WithEvents cboPitch As System.Windows.Forms.ComboBox
    Friend WithEvents lblCaption27 As System.Windows.Forms.Label
    Friend WithEvents cboPower As System.Windows.Forms.ComboBox
    Friend WithEvents lblCaption28 As System.Windows.Forms.Label
    Friend WithEvents lblTOFactor_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption29 As System.Windows.Forms.Label
    Friend WithEvents lblTakeoff_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption30 As System.Windows.Forms.Label
    Friend WithEvents lblRotate_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption31 As System.Windows.Forms.Label
    Friend WithEvents lblRefusal_Val As System.Windows.Forms.Label
    Friend WithEvents grp4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCaption32 As System.Windows.Forms.Label
    Friend WithEvents txtCruiseAlt As System.Windows.Forms.TextBox
    Friend WithEvents lblCaption33 As System.Windows.Forms.Label
    Friend WithEvents lblClimbSoldera_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption34 As System.Windows.Forms.Label
    Friend WithEvents lblClimbAB_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption35 As System.Windows.Forms.Label
    Friend WithEvents lblClimbDist_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption36 As System.Windows.Forms.Label
    Friend WithEvents lblClimbTime_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption37 As System.Windows.Forms.Label
    Friend WithEvents lblClimbFuel_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption38 As System.Windows.Forms.Label
    Friend WithEvents lblCeiling_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption39 As System.Windows.Forms.Label
    Friend WithEvents lblOptAlt_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption40 As System.Windows.Forms.Label
    Friend WithEvents lblOptMach_Val As System.Windows.Forms.Label
    Friend WithEvents lblCaption41 As System.Windows.Forms.Label
    Friend WithEvents numTurnG As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCaption42 As System.Windows.Forms.Label
    Friend WithEvents txtTurnCAS As System.Windows.Forms.TextBox
    Friend WithEvents lblCaption43 As System.Windows.Forms.Label
    Friend WithEvents lblTurnRadius_Val As System.Windows.Forms.Label
End Class
