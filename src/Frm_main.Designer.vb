<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainRibbonControl As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RibbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents ToolsBtnCodeGen As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuPersoncode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel5 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents ToolsBtnProgramlog As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnDocno As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnCompany As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnPermit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnLogin As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnConn As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RibbonTabItem1 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonTabItem5 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents StartButton As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer3 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItemConn As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemLogin As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemCal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemAbout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemColor As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemWeb As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnAbout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnCal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents MainStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents LangStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ExplorerBar As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents MainGroup As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents BtnQ1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents UtilityGroup As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents BtnQConnect As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQLogin As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQWeb As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TimerLogin As System.Windows.Forms.Timer
    Friend WithEvents TimerClose As System.Windows.Forms.Timer
    Friend WithEvents TimerShowLang As System.Windows.Forms.Timer
    Friend WithEvents DefaultLookAndFeel As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ControlBtnHide As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuZonecode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnElectronic As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnCar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnOther As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuOtherpart As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnLand As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuPropertypart As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuElectronicpart As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuAccessorycode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuElectronicbrand As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuLocationcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuCarpart As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuCarbrand As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuLandzone As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuOtherbrand As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel2 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem2 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonPanel3 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem4 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents mnuServicecode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuAppointcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnArhistory As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuCardtype As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnArcard As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuOther As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuProperty As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuCar As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuElectronic As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel4 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem3 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents ToolsBtnBill As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnBilltax As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnDeposit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnService As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnLoancard As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnAppoint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnReduce As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TimerShow As System.Windows.Forms.Timer
    Friend WithEvents ToolsBtnRepStock As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnRepElectronicstock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepCarstock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepPropertystock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepOtherstock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepCard As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnRepArcard As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepArcardremain As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepArcardhistory As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepOther As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnRepAppoint As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepBills As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnRepBill As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepBilltax As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepDeposit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepAnalysis As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnRepService As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnDirectmail As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepLoanCard As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnPrintcontract As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnPrintwaring As DevComponents.DotNetBar.ButtonItem
End Class
