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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainRibbonControl = New DevComponents.DotNetBar.RibbonControl
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel
        Me.ToolsBtnCodeGen = New DevComponents.DotNetBar.ButtonX
        Me.mnuPersoncode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuZonecode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuLocationcode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuCardtype = New DevComponents.DotNetBar.ButtonItem
        Me.mnuServicecode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuAppointcode = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnCar = New DevComponents.DotNetBar.ButtonX
        Me.mnuCar = New DevComponents.DotNetBar.ButtonItem
        Me.mnuCarbrand = New DevComponents.DotNetBar.ButtonItem
        Me.mnuCarpart = New DevComponents.DotNetBar.ButtonItem
        Me.mnuAccessorycode = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnElectronic = New DevComponents.DotNetBar.ButtonX
        Me.mnuElectronic = New DevComponents.DotNetBar.ButtonItem
        Me.mnuElectronicbrand = New DevComponents.DotNetBar.ButtonItem
        Me.mnuElectronicpart = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnOther = New DevComponents.DotNetBar.ButtonX
        Me.mnuOther = New DevComponents.DotNetBar.ButtonItem
        Me.mnuOtherbrand = New DevComponents.DotNetBar.ButtonItem
        Me.mnuOtherpart = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnLand = New DevComponents.DotNetBar.ButtonX
        Me.mnuProperty = New DevComponents.DotNetBar.ButtonItem
        Me.mnuPropertypart = New DevComponents.DotNetBar.ButtonItem
        Me.mnuLandzone = New DevComponents.DotNetBar.ButtonItem
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel
        Me.ToolsBtnArhistory = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnArcard = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnLoancard = New DevComponents.DotNetBar.ButtonX
        Me.RibbonPanel3 = New DevComponents.DotNetBar.RibbonPanel
        Me.ToolsBtnBill = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnBilltax = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnDeposit = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnReduce = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnService = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnAppoint = New DevComponents.DotNetBar.ButtonX
        Me.RibbonPanel4 = New DevComponents.DotNetBar.RibbonPanel
        Me.ToolsBtnRepStock = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnRepCarstock = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepElectronicstock = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepPropertystock = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepOtherstock = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepCard = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnRepArcard = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepArcardremain = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepArcardhistory = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepLoanCard = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnPrintcontract = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnPrintwaring = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepBills = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnRepBill = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepBilltax = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepDeposit = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepOther = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnRepService = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepAppoint = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnDirectmail = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnRepAnalysis = New DevComponents.DotNetBar.ButtonX
        Me.RibbonPanel5 = New DevComponents.DotNetBar.RibbonPanel
        Me.ToolsBtnConn = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnLogin = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnPermit = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnCompany = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnDocno = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnProgramlog = New DevComponents.DotNetBar.ButtonX
        Me.RibbonTabItem1 = New DevComponents.DotNetBar.RibbonTabItem
        Me.RibbonTabItem2 = New DevComponents.DotNetBar.RibbonTabItem
        Me.RibbonTabItem3 = New DevComponents.DotNetBar.RibbonTabItem
        Me.RibbonTabItem4 = New DevComponents.DotNetBar.RibbonTabItem
        Me.RibbonTabItem5 = New DevComponents.DotNetBar.RibbonTabItem
        Me.StartButton = New DevComponents.DotNetBar.Office2007StartButton
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer
        Me.ButtonItemConn = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemLogin = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemCal = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemHelp = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemAbout = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemColor = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemWeb = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemExit = New DevComponents.DotNetBar.ButtonItem
        Me.ControlBtnAbout = New DevComponents.DotNetBar.ButtonItem
        Me.ControlBtnHelp = New DevComponents.DotNetBar.ButtonItem
        Me.ControlBtnCal = New DevComponents.DotNetBar.ButtonItem
        Me.ControlBtnHide = New DevComponents.DotNetBar.ButtonItem
        Me.ControlBtnExit = New DevComponents.DotNetBar.ButtonItem
        Me.MainStatus = New System.Windows.Forms.StatusStrip
        Me.DataStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.UserStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.LangStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.ExplorerBar = New DevComponents.DotNetBar.ExplorerBar
        Me.MainGroup = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.BtnQ1 = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQ2 = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQ3 = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQ4 = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQ5 = New DevComponents.DotNetBar.ButtonItem
        Me.UtilityGroup = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.BtnQConnect = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQLogin = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQWeb = New DevComponents.DotNetBar.ButtonItem
        Me.TimerLogin = New System.Windows.Forms.Timer(Me.components)
        Me.TimerClose = New System.Windows.Forms.Timer(Me.components)
        Me.TimerShowLang = New System.Windows.Forms.Timer(Me.components)
        Me.TimerShow = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.WebBrowser = New System.Windows.Forms.WebBrowser
        Me.DefaultLookAndFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.MainRibbonControl.SuspendLayout()
        Me.RibbonPanel1.SuspendLayout()
        Me.RibbonPanel2.SuspendLayout()
        Me.RibbonPanel3.SuspendLayout()
        Me.RibbonPanel4.SuspendLayout()
        Me.RibbonPanel5.SuspendLayout()
        Me.MainStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainRibbonControl
        '
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel1)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel2)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel3)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel4)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel5)
        Me.MainRibbonControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainRibbonControl.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.StartButton, Me.RibbonTabItem1, Me.RibbonTabItem2, Me.RibbonTabItem3, Me.RibbonTabItem4, Me.RibbonTabItem5})
        Me.MainRibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.MainRibbonControl.Name = "MainRibbonControl"
        Me.MainRibbonControl.Office2007ColorTable = DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue
        Me.MainRibbonControl.Size = New System.Drawing.Size(1016, 126)
        Me.MainRibbonControl.TabIndex = 0
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnCodeGen)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnCar)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnElectronic)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnOther)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnLand)
        Me.RibbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel1.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanel1.Name = "RibbonPanel1"
        Me.RibbonPanel1.Size = New System.Drawing.Size(1016, 100)
        Me.RibbonPanel1.TabIndex = 1
        '
        'ToolsBtnCodeGen
        '
        Me.ToolsBtnCodeGen.Location = New System.Drawing.Point(4, 4)
        Me.ToolsBtnCodeGen.Name = "ToolsBtnCodeGen"
        Me.ToolsBtnCodeGen.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnCodeGen.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuPersoncode, Me.mnuZonecode, Me.mnuLocationcode, Me.mnuCardtype, Me.mnuServicecode, Me.mnuAppointcode})
        Me.ToolsBtnCodeGen.TabIndex = 0
        Me.ToolsBtnCodeGen.Text = "รหัสทั่วไป"
        '
        'mnuPersoncode
        '
        Me.mnuPersoncode.Name = "mnuPersoncode"
        Me.mnuPersoncode.Text = "บันทึกรหัสพนักงาน"
        '
        'mnuZonecode
        '
        Me.mnuZonecode.Name = "mnuZonecode"
        Me.mnuZonecode.Text = "บันทึกรหัสเขตการเก็บเงิน"
        '
        'mnuLocationcode
        '
        Me.mnuLocationcode.Name = "mnuLocationcode"
        Me.mnuLocationcode.Text = "บันทึกรหัสสถานที่เก็บหลักทรัพย์"
        '
        'mnuCardtype
        '
        Me.mnuCardtype.Name = "mnuCardtype"
        Me.mnuCardtype.Text = "บันทึกรหัสประเภทบัตร"
        '
        'mnuServicecode
        '
        Me.mnuServicecode.Name = "mnuServicecode"
        Me.mnuServicecode.Text = "บันทึกอัตราค่าบริการติดตามหนี้"
        '
        'mnuAppointcode
        '
        Me.mnuAppointcode.Name = "mnuAppointcode"
        Me.mnuAppointcode.Text = "บันทึกรหัสประเภทการนัดหมาย"
        '
        'ToolsBtnCar
        '
        Me.ToolsBtnCar.Location = New System.Drawing.Point(122, 4)
        Me.ToolsBtnCar.Name = "ToolsBtnCar"
        Me.ToolsBtnCar.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnCar.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuCar, Me.mnuCarbrand, Me.mnuCarpart, Me.mnuAccessorycode})
        Me.ToolsBtnCar.TabIndex = 1
        Me.ToolsBtnCar.Text = "หลักทรัพย์ประเภทรถ"
        '
        'mnuCar
        '
        Me.mnuCar.Name = "mnuCar"
        Me.mnuCar.Text = "บันทึกหลักทรัพย์ประเภทรถ"
        '
        'mnuCarbrand
        '
        Me.mnuCarbrand.Name = "mnuCarbrand"
        Me.mnuCarbrand.Text = "บันทึกรหัสยี่ห้อรถ"
        '
        'mnuCarpart
        '
        Me.mnuCarpart.Name = "mnuCarpart"
        Me.mnuCarpart.Text = "บันทึกรหัสประเภทรถ"
        '
        'mnuAccessorycode
        '
        Me.mnuAccessorycode.Name = "mnuAccessorycode"
        Me.mnuAccessorycode.Text = "บันทึกรหัสอุปกรณ์ติดรถ"
        '
        'ToolsBtnElectronic
        '
        Me.ToolsBtnElectronic.Location = New System.Drawing.Point(240, 4)
        Me.ToolsBtnElectronic.Name = "ToolsBtnElectronic"
        Me.ToolsBtnElectronic.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnElectronic.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuElectronic, Me.mnuElectronicbrand, Me.mnuElectronicpart})
        Me.ToolsBtnElectronic.TabIndex = 2
        Me.ToolsBtnElectronic.Text = "หลักทรัพย์ประเภทเครื่องใช้ไฟฟ้า"
        '
        'mnuElectronic
        '
        Me.mnuElectronic.Name = "mnuElectronic"
        Me.mnuElectronic.Text = "บันทึกหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้า"
        '
        'mnuElectronicbrand
        '
        Me.mnuElectronicbrand.Name = "mnuElectronicbrand"
        Me.mnuElectronicbrand.Text = "บันทึกรหัสยี่ห้อเครื่องใช้ไฟฟ้า"
        '
        'mnuElectronicpart
        '
        Me.mnuElectronicpart.Name = "mnuElectronicpart"
        Me.mnuElectronicpart.Text = "บันทึกรหัสประเภทเครื่องใช้ไฟฟ้า"
        '
        'ToolsBtnOther
        '
        Me.ToolsBtnOther.Location = New System.Drawing.Point(358, 4)
        Me.ToolsBtnOther.Name = "ToolsBtnOther"
        Me.ToolsBtnOther.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnOther.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuOther, Me.mnuOtherbrand, Me.mnuOtherpart})
        Me.ToolsBtnOther.TabIndex = 3
        Me.ToolsBtnOther.Text = "หลักทรัพย์ประเภทอื่นๆ"
        '
        'mnuOther
        '
        Me.mnuOther.Name = "mnuOther"
        Me.mnuOther.Text = "บันทึกหลักทรัพย์ประเภทอื่นๆ"
        '
        'mnuOtherbrand
        '
        Me.mnuOtherbrand.Name = "mnuOtherbrand"
        Me.mnuOtherbrand.Text = "บันทึกรหัสยี่ห้อหลักทรัพย์อื่นๆ"
        '
        'mnuOtherpart
        '
        Me.mnuOtherpart.Name = "mnuOtherpart"
        Me.mnuOtherpart.Text = "บันทึกรหัสปประเภทหลักทรัพย์อื่นๆ"
        '
        'ToolsBtnLand
        '
        Me.ToolsBtnLand.Location = New System.Drawing.Point(476, 4)
        Me.ToolsBtnLand.Name = "ToolsBtnLand"
        Me.ToolsBtnLand.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnLand.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuProperty, Me.mnuPropertypart, Me.mnuLandzone})
        Me.ToolsBtnLand.TabIndex = 4
        Me.ToolsBtnLand.Text = "หลักทรัพย์ประเภทอสังหาริมทรัพย์"
        '
        'mnuProperty
        '
        Me.mnuProperty.Name = "mnuProperty"
        Me.mnuProperty.Text = "บันทึกหลักทรัพย์ประเภทอสังหาริมทรัพย์"
        '
        'mnuPropertypart
        '
        Me.mnuPropertypart.Name = "mnuPropertypart"
        Me.mnuPropertypart.Text = "บันทึกรหัสประเภทอสังหาริมทรัพย์"
        '
        'mnuLandzone
        '
        Me.mnuLandzone.Name = "mnuLandzone"
        Me.mnuLandzone.Text = "บันทึกรหัสที่ตั้งหลักทรัพย์"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnArhistory)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnArcard)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnLoancard)
        Me.RibbonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel2.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanel2.Name = "RibbonPanel2"
        Me.RibbonPanel2.Size = New System.Drawing.Size(1016, 100)
        Me.RibbonPanel2.TabIndex = 2
        Me.RibbonPanel2.Visible = False
        '
        'ToolsBtnArhistory
        '
        Me.ToolsBtnArhistory.Location = New System.Drawing.Point(4, 4)
        Me.ToolsBtnArhistory.Name = "ToolsBtnArhistory"
        Me.ToolsBtnArhistory.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnArhistory.TabIndex = 0
        Me.ToolsBtnArhistory.Text = "บันทึกประวัติผู้เช่าซื้อ/ผู้ค้ำ"
        '
        'ToolsBtnArcard
        '
        Me.ToolsBtnArcard.Location = New System.Drawing.Point(122, 4)
        Me.ToolsBtnArcard.Name = "ToolsBtnArcard"
        Me.ToolsBtnArcard.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnArcard.TabIndex = 1
        Me.ToolsBtnArcard.Text = "บันทึกการ์ดลูกหนี้เช่าซื้อ"
        '
        'ToolsBtnLoancard
        '
        Me.ToolsBtnLoancard.Location = New System.Drawing.Point(240, 4)
        Me.ToolsBtnLoancard.Name = "ToolsBtnLoancard"
        Me.ToolsBtnLoancard.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnLoancard.TabIndex = 2
        Me.ToolsBtnLoancard.Text = "บันทึกการ์ดลูกหนี้เงินกู้"
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnBill)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnBilltax)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnDeposit)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnReduce)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnService)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnAppoint)
        Me.RibbonPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel3.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanel3.Name = "RibbonPanel3"
        Me.RibbonPanel3.Size = New System.Drawing.Size(1016, 100)
        Me.RibbonPanel3.TabIndex = 3
        Me.RibbonPanel3.Visible = False
        '
        'ToolsBtnBill
        '
        Me.ToolsBtnBill.Location = New System.Drawing.Point(4, 4)
        Me.ToolsBtnBill.Name = "ToolsBtnBill"
        Me.ToolsBtnBill.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnBill.TabIndex = 0
        Me.ToolsBtnBill.Text = "บันทึกใบเสร็จรับเงิน/ใบเสร็จรับเงินชั่วคราว"
        '
        'ToolsBtnBilltax
        '
        Me.ToolsBtnBilltax.Location = New System.Drawing.Point(122, 4)
        Me.ToolsBtnBilltax.Name = "ToolsBtnBilltax"
        Me.ToolsBtnBilltax.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnBilltax.TabIndex = 1
        Me.ToolsBtnBilltax.Text = "บันทึกใบกำกับภาษี"
        '
        'ToolsBtnDeposit
        '
        Me.ToolsBtnDeposit.Location = New System.Drawing.Point(240, 4)
        Me.ToolsBtnDeposit.Name = "ToolsBtnDeposit"
        Me.ToolsBtnDeposit.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnDeposit.TabIndex = 2
        Me.ToolsBtnDeposit.Text = "บันทึกใบรับฝาก"
        '
        'ToolsBtnReduce
        '
        Me.ToolsBtnReduce.Location = New System.Drawing.Point(358, 4)
        Me.ToolsBtnReduce.Name = "ToolsBtnReduce"
        Me.ToolsBtnReduce.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnReduce.TabIndex = 3
        Me.ToolsBtnReduce.Text = "บันทึกส่วนลดปิดบัญชี"
        '
        'ToolsBtnService
        '
        Me.ToolsBtnService.Location = New System.Drawing.Point(476, 4)
        Me.ToolsBtnService.Name = "ToolsBtnService"
        Me.ToolsBtnService.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnService.TabIndex = 4
        Me.ToolsBtnService.Text = "บันทึกค่าบริการติดตามหนี้"
        '
        'ToolsBtnAppoint
        '
        Me.ToolsBtnAppoint.Location = New System.Drawing.Point(594, 4)
        Me.ToolsBtnAppoint.Name = "ToolsBtnAppoint"
        Me.ToolsBtnAppoint.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnAppoint.TabIndex = 5
        Me.ToolsBtnAppoint.Text = "บันทึกการนัดหมาย"
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepStock)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepCard)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepBills)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepOther)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepAnalysis)
        Me.RibbonPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel4.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanel4.Name = "RibbonPanel4"
        Me.RibbonPanel4.Size = New System.Drawing.Size(1016, 100)
        Me.RibbonPanel4.TabIndex = 4
        Me.RibbonPanel4.Visible = False
        '
        'ToolsBtnRepStock
        '
        Me.ToolsBtnRepStock.Location = New System.Drawing.Point(4, 4)
        Me.ToolsBtnRepStock.Name = "ToolsBtnRepStock"
        Me.ToolsBtnRepStock.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnRepStock.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ToolsBtnRepCarstock, Me.ToolsBtnRepElectronicstock, Me.ToolsBtnRepPropertystock, Me.ToolsBtnRepOtherstock})
        Me.ToolsBtnRepStock.TabIndex = 0
        Me.ToolsBtnRepStock.Text = "รายงานหลักทรัพย์"
        '
        'ToolsBtnRepCarstock
        '
        Me.ToolsBtnRepCarstock.Name = "ToolsBtnRepCarstock"
        Me.ToolsBtnRepCarstock.Text = "รายงานหลักทรัพย์ประเภทรถ"
        '
        'ToolsBtnRepElectronicstock
        '
        Me.ToolsBtnRepElectronicstock.Name = "ToolsBtnRepElectronicstock"
        Me.ToolsBtnRepElectronicstock.Text = "รายงานหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้า"
        '
        'ToolsBtnRepPropertystock
        '
        Me.ToolsBtnRepPropertystock.Name = "ToolsBtnRepPropertystock"
        Me.ToolsBtnRepPropertystock.Text = "รายงานหลักทรัพย์ประเภทอสังหาริมทรัพย์"
        '
        'ToolsBtnRepOtherstock
        '
        Me.ToolsBtnRepOtherstock.Name = "ToolsBtnRepOtherstock"
        Me.ToolsBtnRepOtherstock.Text = "รายงานหลักทรัพย์ประเภทอื่นๆ"
        '
        'ToolsBtnRepCard
        '
        Me.ToolsBtnRepCard.Location = New System.Drawing.Point(122, 4)
        Me.ToolsBtnRepCard.Name = "ToolsBtnRepCard"
        Me.ToolsBtnRepCard.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnRepCard.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ToolsBtnRepArcard, Me.ToolsBtnRepArcardremain, Me.ToolsBtnRepArcardhistory, Me.ToolsBtnRepLoanCard, Me.ToolsBtnPrintcontract, Me.ToolsBtnPrintwaring})
        Me.ToolsBtnRepCard.TabIndex = 1
        Me.ToolsBtnRepCard.Text = "รายงานลูกหนี้และสัญญา"
        '
        'ToolsBtnRepArcard
        '
        Me.ToolsBtnRepArcard.Name = "ToolsBtnRepArcard"
        Me.ToolsBtnRepArcard.Text = "รายงานการ์ดลูกหนี้เช่าซื้อ"
        '
        'ToolsBtnRepArcardremain
        '
        Me.ToolsBtnRepArcardremain.Name = "ToolsBtnRepArcardremain"
        Me.ToolsBtnRepArcardremain.Text = "รายงานการค้างชำระลูกหนี้เช่าซื้อ"
        '
        'ToolsBtnRepArcardhistory
        '
        Me.ToolsBtnRepArcardhistory.Name = "ToolsBtnRepArcardhistory"
        Me.ToolsBtnRepArcardhistory.Text = "รายงานประวัติผู้เช่าซื้อและผู้ค้ำประกัน"
        '
        'ToolsBtnRepLoanCard
        '
        Me.ToolsBtnRepLoanCard.Name = "ToolsBtnRepLoanCard"
        Me.ToolsBtnRepLoanCard.Text = "รายงานการ์ดลูกหนี้เงินกู้"
        '
        'ToolsBtnPrintcontract
        '
        Me.ToolsBtnPrintcontract.Name = "ToolsBtnPrintcontract"
        Me.ToolsBtnPrintcontract.Text = "พิมพ์สัญญาเช่าชื้อ"
        '
        'ToolsBtnPrintwaring
        '
        Me.ToolsBtnPrintwaring.Name = "ToolsBtnPrintwaring"
        Me.ToolsBtnPrintwaring.Text = "พิมพ์หนังสือเตือน"
        '
        'ToolsBtnRepBills
        '
        Me.ToolsBtnRepBills.Location = New System.Drawing.Point(240, 4)
        Me.ToolsBtnRepBills.Name = "ToolsBtnRepBills"
        Me.ToolsBtnRepBills.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnRepBills.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ToolsBtnRepBill, Me.ToolsBtnRepBilltax, Me.ToolsBtnRepDeposit})
        Me.ToolsBtnRepBills.TabIndex = 2
        Me.ToolsBtnRepBills.Text = "รายงานการเงิน"
        '
        'ToolsBtnRepBill
        '
        Me.ToolsBtnRepBill.Name = "ToolsBtnRepBill"
        Me.ToolsBtnRepBill.Text = "รายงานใบเสร็จรับเงิน"
        '
        'ToolsBtnRepBilltax
        '
        Me.ToolsBtnRepBilltax.Name = "ToolsBtnRepBilltax"
        Me.ToolsBtnRepBilltax.Text = "รายงานใบกำกับภาษี"
        '
        'ToolsBtnRepDeposit
        '
        Me.ToolsBtnRepDeposit.Name = "ToolsBtnRepDeposit"
        Me.ToolsBtnRepDeposit.Text = "รายงานใบรับฝากเงิน"
        '
        'ToolsBtnRepOther
        '
        Me.ToolsBtnRepOther.Location = New System.Drawing.Point(358, 4)
        Me.ToolsBtnRepOther.Name = "ToolsBtnRepOther"
        Me.ToolsBtnRepOther.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnRepOther.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ToolsBtnRepService, Me.ToolsBtnRepAppoint, Me.ToolsBtnDirectmail})
        Me.ToolsBtnRepOther.TabIndex = 3
        Me.ToolsBtnRepOther.Text = "รายงานอื่นๆ"
        '
        'ToolsBtnRepService
        '
        Me.ToolsBtnRepService.Name = "ToolsBtnRepService"
        Me.ToolsBtnRepService.Text = "รายงานค่าติดตามหนี้"
        '
        'ToolsBtnRepAppoint
        '
        Me.ToolsBtnRepAppoint.Name = "ToolsBtnRepAppoint"
        Me.ToolsBtnRepAppoint.Text = "รายงานการนัดหมาย"
        '
        'ToolsBtnDirectmail
        '
        Me.ToolsBtnDirectmail.Name = "ToolsBtnDirectmail"
        Me.ToolsBtnDirectmail.Text = "พิมพ์จดหมายเวียน"
        '
        'ToolsBtnRepAnalysis
        '
        Me.ToolsBtnRepAnalysis.Location = New System.Drawing.Point(476, 4)
        Me.ToolsBtnRepAnalysis.Name = "ToolsBtnRepAnalysis"
        Me.ToolsBtnRepAnalysis.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnRepAnalysis.TabIndex = 4
        Me.ToolsBtnRepAnalysis.Text = "รายงานเชิงวิเคราะห์"
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnConn)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnLogin)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnPermit)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnCompany)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnDocno)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnProgramlog)
        Me.RibbonPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel5.Location = New System.Drawing.Point(0, 26)
        Me.RibbonPanel5.Name = "RibbonPanel5"
        Me.RibbonPanel5.Size = New System.Drawing.Size(1016, 100)
        Me.RibbonPanel5.TabIndex = 5
        Me.RibbonPanel5.Visible = False
        '
        'ToolsBtnConn
        '
        Me.ToolsBtnConn.Location = New System.Drawing.Point(4, 4)
        Me.ToolsBtnConn.Name = "ToolsBtnConn"
        Me.ToolsBtnConn.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnConn.TabIndex = 0
        Me.ToolsBtnConn.Text = "Connect Database"
        '
        'ToolsBtnLogin
        '
        Me.ToolsBtnLogin.Location = New System.Drawing.Point(122, 4)
        Me.ToolsBtnLogin.Name = "ToolsBtnLogin"
        Me.ToolsBtnLogin.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnLogin.TabIndex = 1
        Me.ToolsBtnLogin.Text = "Program Login"
        '
        'ToolsBtnPermit
        '
        Me.ToolsBtnPermit.Location = New System.Drawing.Point(240, 4)
        Me.ToolsBtnPermit.Name = "ToolsBtnPermit"
        Me.ToolsBtnPermit.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnPermit.TabIndex = 2
        Me.ToolsBtnPermit.Text = "กำหนดสิทธิ์การใช้งานโปรแกรม"
        '
        'ToolsBtnCompany
        '
        Me.ToolsBtnCompany.Location = New System.Drawing.Point(358, 4)
        Me.ToolsBtnCompany.Name = "ToolsBtnCompany"
        Me.ToolsBtnCompany.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnCompany.TabIndex = 3
        Me.ToolsBtnCompany.Text = "ตั้งค่าเริ่มต้นระบบ"
        '
        'ToolsBtnDocno
        '
        Me.ToolsBtnDocno.Location = New System.Drawing.Point(476, 4)
        Me.ToolsBtnDocno.Name = "ToolsBtnDocno"
        Me.ToolsBtnDocno.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnDocno.TabIndex = 4
        Me.ToolsBtnDocno.Text = "ตั้งค่าเลขที่เอกสาร"
        '
        'ToolsBtnProgramlog
        '
        Me.ToolsBtnProgramlog.Location = New System.Drawing.Point(594, 4)
        Me.ToolsBtnProgramlog.Name = "ToolsBtnProgramlog"
        Me.ToolsBtnProgramlog.Size = New System.Drawing.Size(114, 90)
        Me.ToolsBtnProgramlog.TabIndex = 5
        Me.ToolsBtnProgramlog.Text = "Program Transaction Log"
        '
        'RibbonTabItem1
        '
        Me.RibbonTabItem1.Checked = True
        Me.RibbonTabItem1.Name = "RibbonTabItem1"
        Me.RibbonTabItem1.Panel = Me.RibbonPanel1
        Me.RibbonTabItem1.Text = "ข้อมูลหลัก"
        '
        'RibbonTabItem2
        '
        Me.RibbonTabItem2.Name = "RibbonTabItem2"
        Me.RibbonTabItem2.Panel = Me.RibbonPanel2
        Me.RibbonTabItem2.Text = "ลูกหนี้และสัญญา"
        '
        'RibbonTabItem3
        '
        Me.RibbonTabItem3.Name = "RibbonTabItem3"
        Me.RibbonTabItem3.Panel = Me.RibbonPanel3
        Me.RibbonTabItem3.Text = "การเงินและบริการ"
        '
        'RibbonTabItem4
        '
        Me.RibbonTabItem4.Name = "RibbonTabItem4"
        Me.RibbonTabItem4.Panel = Me.RibbonPanel4
        Me.RibbonTabItem4.Text = "รายงาน"
        '
        'RibbonTabItem5
        '
        Me.RibbonTabItem5.Name = "RibbonTabItem5"
        Me.RibbonTabItem5.Panel = Me.RibbonPanel5
        Me.RibbonTabItem5.Text = "เครื่องมือ"
        '
        'StartButton
        '
        Me.StartButton.Name = "StartButton"
        Me.StartButton.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1})
        Me.StartButton.Text = "เมนูหลัก"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer2, Me.ItemContainer3})
        '
        'ItemContainer2
        '
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemConn, Me.ButtonItemLogin, Me.ButtonItemCal, Me.ButtonItemHelp, Me.ButtonItemAbout, Me.ButtonItemColor, Me.ButtonItemWeb, Me.ButtonItemExit})
        '
        'ButtonItemConn
        '
        Me.ButtonItemConn.Name = "ButtonItemConn"
        Me.ButtonItemConn.Text = "Connect Database"
        '
        'ButtonItemLogin
        '
        Me.ButtonItemLogin.Name = "ButtonItemLogin"
        Me.ButtonItemLogin.Text = "Program Login"
        '
        'ButtonItemCal
        '
        Me.ButtonItemCal.Name = "ButtonItemCal"
        Me.ButtonItemCal.Text = "Calculator"
        '
        'ButtonItemHelp
        '
        Me.ButtonItemHelp.Name = "ButtonItemHelp"
        Me.ButtonItemHelp.Text = "วิธีใช้โปรแกรม"
        '
        'ButtonItemAbout
        '
        Me.ButtonItemAbout.Name = "ButtonItemAbout"
        Me.ButtonItemAbout.Text = "About program"
        '
        'ButtonItemColor
        '
        Me.ButtonItemColor.Name = "ButtonItemColor"
        Me.ButtonItemColor.Text = "เปลี่ยนสีโปรแกรม"
        '
        'ButtonItemWeb
        '
        Me.ButtonItemWeb.Name = "ButtonItemWeb"
        Me.ButtonItemWeb.Text = "เว็บไซต์"
        '
        'ButtonItemExit
        '
        Me.ButtonItemExit.Name = "ButtonItemExit"
        Me.ButtonItemExit.Text = "ออกจากโปรแกรม"
        '
        'ItemContainer3
        '
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ControlBtnAbout, Me.ControlBtnHelp, Me.ControlBtnCal, Me.ControlBtnHide, Me.ControlBtnExit})
        '
        'ControlBtnAbout
        '
        Me.ControlBtnAbout.Name = "ControlBtnAbout"
        Me.ControlBtnAbout.Text = "About program"
        '
        'ControlBtnHelp
        '
        Me.ControlBtnHelp.Name = "ControlBtnHelp"
        Me.ControlBtnHelp.Text = "วิธีใช้โปรแกรม"
        '
        'ControlBtnCal
        '
        Me.ControlBtnCal.Name = "ControlBtnCal"
        Me.ControlBtnCal.Text = "Calculator"
        '
        'ControlBtnHide
        '
        Me.ControlBtnHide.Name = "ControlBtnHide"
        Me.ControlBtnHide.Text = "ซ่อนโปรแกรม"
        '
        'ControlBtnExit
        '
        Me.ControlBtnExit.Name = "ControlBtnExit"
        Me.ControlBtnExit.Text = "ออกจากโปรแกรม"
        '
        'MainStatus
        '
        Me.MainStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataStatus, Me.UserStatus, Me.LangStatus})
        Me.MainStatus.Location = New System.Drawing.Point(0, 676)
        Me.MainStatus.Name = "MainStatus"
        Me.MainStatus.Size = New System.Drawing.Size(1016, 24)
        Me.MainStatus.TabIndex = 2
        '
        'DataStatus
        '
        Me.DataStatus.ForeColor = System.Drawing.Color.Red
        Me.DataStatus.Name = "DataStatus"
        Me.DataStatus.Text = "N-Database Status : No Connection"
        '
        'UserStatus
        '
        Me.UserStatus.Name = "UserStatus"
        Me.UserStatus.Spring = True
        Me.UserStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LangStatus
        '
        Me.LangStatus.Name = "LangStatus"
        Me.LangStatus.Text = "EN"
        '
        'ExplorerBar
        '
        Me.ExplorerBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.ExplorerBar.Groups.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MainGroup, Me.UtilityGroup})
        Me.ExplorerBar.Location = New System.Drawing.Point(0, 126)
        Me.ExplorerBar.Name = "ExplorerBar"
        Me.ExplorerBar.Size = New System.Drawing.Size(200, 550)
        Me.ExplorerBar.TabIndex = 1
        '
        'MainGroup
        '
        Me.MainGroup.Expanded = True
        Me.MainGroup.Name = "MainGroup"
        Me.MainGroup.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnQ1, Me.BtnQ2, Me.BtnQ3, Me.BtnQ4, Me.BtnQ5})
        Me.MainGroup.Text = "ทางลัด"
        '
        'BtnQ1
        '
        Me.BtnQ1.Name = "BtnQ1"
        Me.BtnQ1.Text = "บันทึกประวัติผู้เช่าซื้อ/ผู้ค้ำ"
        '
        'BtnQ2
        '
        Me.BtnQ2.Name = "BtnQ2"
        Me.BtnQ2.Text = "บันทึกการ์ดลูกหนี้เช่าซื้อ"
        '
        'BtnQ3
        '
        Me.BtnQ3.Name = "BtnQ3"
        Me.BtnQ3.Text = "บันทึกใบเสร็จรับเงิน/ใบเสร็จรับเงินชั่วคราว"
        '
        'BtnQ4
        '
        Me.BtnQ4.Name = "BtnQ4"
        Me.BtnQ4.Text = "บันทึกใบกำกับภาษี"
        '
        'BtnQ5
        '
        Me.BtnQ5.Name = "BtnQ5"
        Me.BtnQ5.Text = "บันทึกใบรับฝาก"
        '
        'UtilityGroup
        '
        Me.UtilityGroup.Expanded = True
        Me.UtilityGroup.Name = "UtilityGroup"
        Me.UtilityGroup.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnQConnect, Me.BtnQLogin, Me.BtnQWeb})
        Me.UtilityGroup.Text = "ระบบ"
        '
        'BtnQConnect
        '
        Me.BtnQConnect.Name = "BtnQConnect"
        Me.BtnQConnect.Text = "Connect Database"
        '
        'BtnQLogin
        '
        Me.BtnQLogin.Name = "BtnQLogin"
        Me.BtnQLogin.Text = "Program Login"
        '
        'BtnQWeb
        '
        Me.BtnQWeb.Name = "BtnQWeb"
        Me.BtnQWeb.Text = "เว็บไซต์"
        '
        'TimerLogin
        '
        Me.TimerLogin.Interval = 2000
        '
        'TimerClose
        '
        Me.TimerClose.Interval = 2000
        '
        'TimerShowLang
        '
        Me.TimerShowLang.Enabled = True
        Me.TimerShowLang.Interval = 1000
        '
        'TimerShow
        '
        Me.TimerShow.Interval = 100
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Text = "NorsaTor"
        '
        'WebBrowser
        '
        Me.WebBrowser.Location = New System.Drawing.Point(200, 126)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(816, 550)
        Me.WebBrowser.TabIndex = 3
        Me.WebBrowser.Visible = False
        '
        'DefaultLookAndFeel
        '
        Me.DefaultLookAndFeel.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        '
        'Frm_main
        '
        Me.IsMdiContainer = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 700)
        Me.Controls.Add(Me.WebBrowser)
        Me.Controls.Add(Me.ExplorerBar)
        Me.Controls.Add(Me.MainStatus)
        Me.Controls.Add(Me.MainRibbonControl)
        Me.Name = "Frm_main"
        Me.Text = "NorsaTor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainRibbonControl.ResumeLayout(False)
        Me.RibbonPanel1.ResumeLayout(False)
        Me.RibbonPanel2.ResumeLayout(False)
        Me.RibbonPanel3.ResumeLayout(False)
        Me.RibbonPanel4.ResumeLayout(False)
        Me.RibbonPanel5.ResumeLayout(False)
        Me.MainStatus.ResumeLayout(False)
        Me.MainStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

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
