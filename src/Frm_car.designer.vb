Imports DevExpress.XtraEditors.Controls

Partial Class Frm_car
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_car))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboCar_insuremonth = New System.Windows.Forms.ComboBox
        Me.ComboCar_expmonth = New System.Windows.Forms.ComboBox
        Me.ComboCar_insureday = New System.Windows.Forms.ComboBox
        Me.ComboCar_expday = New System.Windows.Forms.ComboBox
        Me.TxtTotalprice = New DevExpress.XtraEditors.CalcEdit
        Me.Label25 = New System.Windows.Forms.Label
        Me.TxtTotalcost = New DevExpress.XtraEditors.CalcEdit
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtBroker = New DevExpress.XtraEditors.CalcEdit
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtOther_cost = New DevExpress.XtraEditors.CalcEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtCar_province = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtCar_regno = New System.Windows.Forms.TextBox
        Me.TxtCar_gegis = New DevExpress.XtraEditors.DateEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtCar_tankno = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtCar_modelyear = New DevExpress.XtraEditors.CalcEdit
        Me.BtnSeekArcard = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtCar_locationdes = New System.Windows.Forms.TextBox
        Me.TxtCar_locationcode = New System.Windows.Forms.TextBox
        Me.BtnSeekCar_locationcode = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtRefproduct = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.TxtComments = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtCar_brand = New System.Windows.Forms.TextBox
        Me.TxtCar_brandcode = New System.Windows.Forms.TextBox
        Me.BtnSeekCar_brandcode = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.ComboCar_stock = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ComboArcardtype = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TxtFree_cost = New DevExpress.XtraEditors.CalcEdit
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtCar_cost = New DevExpress.XtraEditors.CalcEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtCar_part = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TxtCar_model = New System.Windows.Forms.TextBox
        Me.TxtCar_color = New System.Windows.Forms.TextBox
        Me.TxtCar_machineno = New System.Windows.Forms.TextBox
        Me.TxtCar_code = New System.Windows.Forms.TextBox
        Me.ComboCar_status = New System.Windows.Forms.ComboBox
        Me.BtnSeekCar_code = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnSeekCar = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.BtnOpenCar_pictpath = New System.Windows.Forms.Button
        Me.TxtCar_pictpath = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.InstallMap = New System.Windows.Forms.PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BtnDeleteitemCaraccs = New System.Windows.Forms.Button
        Me.BtnAdditemCaraccs = New System.Windows.Forms.Button
        Me.GridControlCaraccs = New DevExpress.XtraGrid.GridControl
        Me.GridViewCaraccs = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Accscode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemAccscode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Accsdes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.AccsSN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Accscount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Accsquan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnPerson = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TxtGiveidcardexp = New System.Windows.Forms.MaskedTextBox
        Me.TxtOwnicardexp = New System.Windows.Forms.MaskedTextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.TxtGiveidcard = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.TxtGivetel = New System.Windows.Forms.TextBox
        Me.TxtGiveaddr2 = New System.Windows.Forms.TextBox
        Me.TxtGiveaddr1 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.TxtGivename = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.TxtGivetitle = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TxtOwnidcard = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.TxtOwntel = New System.Windows.Forms.TextBox
        Me.TxtOwnaddr2 = New System.Windows.Forms.TextBox
        Me.TxtOwnaddr1 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TxtOwnname = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtOwntitle = New System.Windows.Forms.TextBox
        Me.TxtPersonoccname = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtPersonocc = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.BtnSeekPersonocc = New System.Windows.Forms.Button
        Me.ToolStrip.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtTotalprice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalcost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBroker.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOther_cost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCar_gegis.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCar_gegis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCar_modelyear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFree_cost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCar_cost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.InstallMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlCaraccs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCaraccs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemAccscode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(87, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(78, 28)
        Me.ToolStripDel.Text = "ลบ (F3)  "
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(81, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(82, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5) "
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(100, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(82, 28)
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(4, 34)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(838, 530)
        Me.TabControl1.TabIndex = 400
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ComboCar_insuremonth)
        Me.TabPage1.Controls.Add(Me.ComboCar_expmonth)
        Me.TabPage1.Controls.Add(Me.ComboCar_insureday)
        Me.TabPage1.Controls.Add(Me.ComboCar_expday)
        Me.TabPage1.Controls.Add(Me.TxtTotalprice)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.TxtTotalcost)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.TxtBroker)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.TxtOther_cost)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.TxtCar_province)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.TxtCar_regno)
        Me.TabPage1.Controls.Add(Me.TxtCar_gegis)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.TxtCar_tankno)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtCar_modelyear)
        Me.TabPage1.Controls.Add(Me.BtnSeekArcard)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtCar_locationdes)
        Me.TabPage1.Controls.Add(Me.TxtCar_locationcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekCar_locationcode)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TxtRefproduct)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.Label54)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtCar_brand)
        Me.TabPage1.Controls.Add(Me.TxtCar_brandcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekCar_brandcode)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.ComboCar_stock)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.ComboArcardtype)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.TxtFree_cost)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TxtCar_cost)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TxtCar_part)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.TxtCar_model)
        Me.TabPage1.Controls.Add(Me.TxtCar_color)
        Me.TabPage1.Controls.Add(Me.TxtCar_machineno)
        Me.TabPage1.Controls.Add(Me.TxtCar_code)
        Me.TabPage1.Controls.Add(Me.ComboCar_status)
        Me.TabPage1.Controls.Add(Me.BtnSeekCar_code)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.BtnSeekCar)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(830, 504)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   รายละเอียดหลักทรัพย์ประเภทรถ   "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ComboCar_insuremonth
        '
        Me.ComboCar_insuremonth.FormattingEnabled = True
        Me.ComboCar_insuremonth.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษาคม", "06 = มิถุนายน", "07 = กรกฏาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboCar_insuremonth.Location = New System.Drawing.Point(497, 269)
        Me.ComboCar_insuremonth.Name = "ComboCar_insuremonth"
        Me.ComboCar_insuremonth.Size = New System.Drawing.Size(219, 21)
        Me.ComboCar_insuremonth.TabIndex = 16
        '
        'ComboCar_expmonth
        '
        Me.ComboCar_expmonth.FormattingEnabled = True
        Me.ComboCar_expmonth.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษาคม", "06 = มิถุนายน", "07 = กรกฏาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboCar_expmonth.Location = New System.Drawing.Point(497, 242)
        Me.ComboCar_expmonth.Name = "ComboCar_expmonth"
        Me.ComboCar_expmonth.Size = New System.Drawing.Size(219, 21)
        Me.ComboCar_expmonth.TabIndex = 14
        '
        'ComboCar_insureday
        '
        Me.ComboCar_insureday.FormattingEnabled = True
        Me.ComboCar_insureday.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.ComboCar_insureday.Location = New System.Drawing.Point(107, 269)
        Me.ComboCar_insureday.Name = "ComboCar_insureday"
        Me.ComboCar_insureday.Size = New System.Drawing.Size(219, 21)
        Me.ComboCar_insureday.TabIndex = 15
        '
        'ComboCar_expday
        '
        Me.ComboCar_expday.FormattingEnabled = True
        Me.ComboCar_expday.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.ComboCar_expday.Location = New System.Drawing.Point(107, 242)
        Me.ComboCar_expday.Name = "ComboCar_expday"
        Me.ComboCar_expday.Size = New System.Drawing.Size(219, 21)
        Me.ComboCar_expday.TabIndex = 13
        '
        'TxtTotalprice
        '
        Me.TxtTotalprice.Location = New System.Drawing.Point(497, 426)
        Me.TxtTotalprice.Name = "TxtTotalprice"
        Me.TxtTotalprice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalprice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalprice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalprice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalprice.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalprice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalprice.Properties.NullText = "0.00"
        Me.TxtTotalprice.Size = New System.Drawing.Size(219, 20)
        Me.TxtTotalprice.TabIndex = 26
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(380, 430)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 13)
        Me.Label25.TabIndex = 609
        Me.Label25.Text = "ราคาขาย"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTotalcost
        '
        Me.TxtTotalcost.Location = New System.Drawing.Point(107, 400)
        Me.TxtTotalcost.Name = "TxtTotalcost"
        Me.TxtTotalcost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalcost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalcost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalcost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalcost.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalcost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalcost.Properties.NullText = "0.00"
        Me.TxtTotalcost.Size = New System.Drawing.Size(219, 20)
        Me.TxtTotalcost.TabIndex = 23
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(7, 404)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(99, 13)
        Me.Label24.TabIndex = 607
        Me.Label24.Text = "รวมราคาทุน"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtBroker
        '
        Me.TxtBroker.Location = New System.Drawing.Point(497, 400)
        Me.TxtBroker.Name = "TxtBroker"
        Me.TxtBroker.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBroker.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBroker.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtBroker.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBroker.Properties.EditFormat.FormatString = "n2"
        Me.TxtBroker.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBroker.Properties.NullText = "0.00"
        Me.TxtBroker.Size = New System.Drawing.Size(219, 20)
        Me.TxtBroker.TabIndex = 24
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(380, 404)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 13)
        Me.Label21.TabIndex = 605
        Me.Label21.Text = "ค่านายหน้า"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtOther_cost
        '
        Me.TxtOther_cost.Location = New System.Drawing.Point(497, 374)
        Me.TxtOther_cost.Name = "TxtOther_cost"
        Me.TxtOther_cost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtOther_cost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtOther_cost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtOther_cost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOther_cost.Properties.EditFormat.FormatString = "n2"
        Me.TxtOther_cost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOther_cost.Properties.NullText = "0.00"
        Me.TxtOther_cost.Size = New System.Drawing.Size(219, 20)
        Me.TxtOther_cost.TabIndex = 22
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(380, 378)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(99, 13)
        Me.Label20.TabIndex = 603
        Me.Label20.Text = "ราคาทุนอื่นๆ"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(380, 273)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(106, 13)
        Me.Label18.TabIndex = 601
        Me.Label18.Text = "เดือนที่ครบต่อประกัน"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(7, 273)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(94, 13)
        Me.Label19.TabIndex = 599
        Me.Label19.Text = "วันที่ครบต่อประกัน"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(380, 246)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(93, 13)
        Me.Label17.TabIndex = 597
        Me.Label17.Text = "เดือนที่ครบต่อภาษี"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 246)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 13)
        Me.Label16.TabIndex = 595
        Me.Label16.Text = "วันที่ครบต่อภาษี"
        '
        'TxtCar_province
        '
        Me.TxtCar_province.Location = New System.Drawing.Point(107, 216)
        Me.TxtCar_province.MaxLength = 50
        Me.TxtCar_province.Name = "TxtCar_province"
        Me.TxtCar_province.Size = New System.Drawing.Size(219, 20)
        Me.TxtCar_province.TabIndex = 11
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 220)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 593
        Me.Label15.Text = "จังหวัด"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(380, 194)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 13)
        Me.Label13.TabIndex = 591
        Me.Label13.Text = "เลขทะเบียน"
        '
        'TxtCar_regno
        '
        Me.TxtCar_regno.Location = New System.Drawing.Point(497, 190)
        Me.TxtCar_regno.MaxLength = 20
        Me.TxtCar_regno.Name = "TxtCar_regno"
        Me.TxtCar_regno.Size = New System.Drawing.Size(219, 20)
        Me.TxtCar_regno.TabIndex = 10
        '
        'TxtCar_gegis
        '
        Me.TxtCar_gegis.EditValue = Nothing
        Me.TxtCar_gegis.Location = New System.Drawing.Point(107, 190)
        Me.TxtCar_gegis.Name = "TxtCar_gegis"
        Me.TxtCar_gegis.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCar_gegis.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtCar_gegis.Size = New System.Drawing.Size(219, 20)
        Me.TxtCar_gegis.TabIndex = 9
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 194)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 13)
        Me.Label12.TabIndex = 588
        Me.Label12.Text = "วันที่จดทะเบียน"
        '
        'TxtCar_tankno
        '
        Me.TxtCar_tankno.Location = New System.Drawing.Point(497, 164)
        Me.TxtCar_tankno.MaxLength = 30
        Me.TxtCar_tankno.Name = "TxtCar_tankno"
        Me.TxtCar_tankno.Size = New System.Drawing.Size(219, 20)
        Me.TxtCar_tankno.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(380, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 586
        Me.Label4.Text = "เลขตัวรถ"
        '
        'TxtCar_modelyear
        '
        Me.TxtCar_modelyear.Location = New System.Drawing.Point(107, 164)
        Me.TxtCar_modelyear.Name = "TxtCar_modelyear"
        Me.TxtCar_modelyear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCar_modelyear.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCar_modelyear.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtCar_modelyear.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_modelyear.Properties.EditFormat.FormatString = "n2"
        Me.TxtCar_modelyear.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_modelyear.Properties.NullText = "0.00"
        Me.TxtCar_modelyear.Size = New System.Drawing.Size(219, 20)
        Me.TxtCar_modelyear.TabIndex = 7
        '
        'BtnSeekArcard
        '
        Me.BtnSeekArcard.Image = CType(resources.GetObject("BtnSeekArcard.Image"), System.Drawing.Image)
        Me.BtnSeekArcard.Location = New System.Drawing.Point(689, 320)
        Me.BtnSeekArcard.Name = "BtnSeekArcard"
        Me.BtnSeekArcard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArcard.TabIndex = 583
        Me.BtnSeekArcard.TabStop = False
        Me.BtnSeekArcard.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 483)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 582
        Me.Label7.Text = "สถานที่เก็บ"
        '
        'TxtCar_locationdes
        '
        Me.TxtCar_locationdes.Location = New System.Drawing.Point(108, 479)
        Me.TxtCar_locationdes.MaxLength = 100
        Me.TxtCar_locationdes.Name = "TxtCar_locationdes"
        Me.TxtCar_locationdes.Size = New System.Drawing.Size(609, 20)
        Me.TxtCar_locationdes.TabIndex = 28
        '
        'TxtCar_locationcode
        '
        Me.TxtCar_locationcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCar_locationcode.Location = New System.Drawing.Point(107, 453)
        Me.TxtCar_locationcode.MaxLength = 15
        Me.TxtCar_locationcode.Name = "TxtCar_locationcode"
        Me.TxtCar_locationcode.Size = New System.Drawing.Size(186, 20)
        Me.TxtCar_locationcode.TabIndex = 27
        '
        'BtnSeekCar_locationcode
        '
        Me.BtnSeekCar_locationcode.Image = CType(resources.GetObject("BtnSeekCar_locationcode.Image"), System.Drawing.Image)
        Me.BtnSeekCar_locationcode.Location = New System.Drawing.Point(299, 452)
        Me.BtnSeekCar_locationcode.Name = "BtnSeekCar_locationcode"
        Me.BtnSeekCar_locationcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCar_locationcode.TabIndex = 581
        Me.BtnSeekCar_locationcode.TabStop = False
        Me.BtnSeekCar_locationcode.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 457)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 580
        Me.Label8.Text = "รหัสสถานที่เก็บ"
        '
        'TxtRefproduct
        '
        Me.TxtRefproduct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefproduct.Location = New System.Drawing.Point(497, 322)
        Me.TxtRefproduct.MaxLength = 20
        Me.TxtRefproduct.Name = "TxtRefproduct"
        Me.TxtRefproduct.Size = New System.Drawing.Size(186, 20)
        Me.TxtRefproduct.TabIndex = 19
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label55.Location = New System.Drawing.Point(380, 325)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(60, 13)
        Me.Label55.TabIndex = 579
        Me.Label55.Text = "เลขที่สัญญา"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(107, 296)
        Me.TxtComments.MaxLength = 100
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(609, 20)
        Me.TxtComments.TabIndex = 17
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label54.Location = New System.Drawing.Point(7, 300)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(52, 13)
        Me.Label54.TabIndex = 578
        Me.Label54.Text = "หมายเหตุ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 577
        Me.Label2.Text = "ยี่ห้อ"
        '
        'TxtCar_brand
        '
        Me.TxtCar_brand.Location = New System.Drawing.Point(108, 112)
        Me.TxtCar_brand.MaxLength = 80
        Me.TxtCar_brand.Name = "TxtCar_brand"
        Me.TxtCar_brand.Size = New System.Drawing.Size(609, 20)
        Me.TxtCar_brand.TabIndex = 4
        '
        'TxtCar_brandcode
        '
        Me.TxtCar_brandcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCar_brandcode.Location = New System.Drawing.Point(108, 86)
        Me.TxtCar_brandcode.MaxLength = 15
        Me.TxtCar_brandcode.Name = "TxtCar_brandcode"
        Me.TxtCar_brandcode.Size = New System.Drawing.Size(186, 20)
        Me.TxtCar_brandcode.TabIndex = 3
        '
        'BtnSeekCar_brandcode
        '
        Me.BtnSeekCar_brandcode.Image = CType(resources.GetObject("BtnSeekCar_brandcode.Image"), System.Drawing.Image)
        Me.BtnSeekCar_brandcode.Location = New System.Drawing.Point(299, 85)
        Me.BtnSeekCar_brandcode.Name = "BtnSeekCar_brandcode"
        Me.BtnSeekCar_brandcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCar_brandcode.TabIndex = 576
        Me.BtnSeekCar_brandcode.TabStop = False
        Me.BtnSeekCar_brandcode.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.Location = New System.Drawing.Point(7, 90)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(46, 13)
        Me.Label26.TabIndex = 575
        Me.Label26.Text = "รหัสยี่ห้อ"
        '
        'ComboCar_stock
        '
        Me.ComboCar_stock.FormattingEnabled = True
        Me.ComboCar_stock.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        Me.ComboCar_stock.Location = New System.Drawing.Point(107, 426)
        Me.ComboCar_stock.Name = "ComboCar_stock"
        Me.ComboCar_stock.Size = New System.Drawing.Size(219, 21)
        Me.ComboCar_stock.TabIndex = 25
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(7, 430)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 13)
        Me.Label23.TabIndex = 574
        Me.Label23.Text = "สถานะการตัดสต๊อก"
        '
        'ComboArcardtype
        '
        Me.ComboArcardtype.FormattingEnabled = True
        Me.ComboArcardtype.Items.AddRange(New Object() {"1 = การ์ดเช่าซื้อ", "2 = การ์ดเงินกู้"})
        Me.ComboArcardtype.Location = New System.Drawing.Point(107, 321)
        Me.ComboArcardtype.Name = "ComboArcardtype"
        Me.ComboArcardtype.Size = New System.Drawing.Size(219, 21)
        Me.ComboArcardtype.TabIndex = 18
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(7, 325)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 13)
        Me.Label22.TabIndex = 573
        Me.Label22.Text = "ชนิดการ์ด"
        '
        'TxtFree_cost
        '
        Me.TxtFree_cost.Location = New System.Drawing.Point(107, 374)
        Me.TxtFree_cost.Name = "TxtFree_cost"
        Me.TxtFree_cost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtFree_cost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtFree_cost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtFree_cost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFree_cost.Properties.EditFormat.FormatString = "n2"
        Me.TxtFree_cost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFree_cost.Properties.NullText = "0.00"
        Me.TxtFree_cost.Size = New System.Drawing.Size(219, 20)
        Me.TxtFree_cost.TabIndex = 21
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 378)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 13)
        Me.Label14.TabIndex = 572
        Me.Label14.Text = "ราคาของแถม"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 168)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 13)
        Me.Label11.TabIndex = 571
        Me.Label11.Text = "รุ่นปี"
        '
        'TxtCar_cost
        '
        Me.TxtCar_cost.Location = New System.Drawing.Point(107, 348)
        Me.TxtCar_cost.Name = "TxtCar_cost"
        Me.TxtCar_cost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCar_cost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCar_cost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtCar_cost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_cost.Properties.EditFormat.FormatString = "n2"
        Me.TxtCar_cost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_cost.Properties.NullText = "0.00"
        Me.TxtCar_cost.Size = New System.Drawing.Size(219, 20)
        Me.TxtCar_cost.TabIndex = 20
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 352)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 570
        Me.Label6.Text = "ราคาทุน"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 569
        Me.Label3.Text = "ประเภทรถ"
        '
        'TxtCar_part
        '
        Me.TxtCar_part.Location = New System.Drawing.Point(107, 60)
        Me.TxtCar_part.MaxLength = 80
        Me.TxtCar_part.Name = "TxtCar_part"
        Me.TxtCar_part.Size = New System.Drawing.Size(609, 20)
        Me.TxtCar_part.TabIndex = 2
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.Location = New System.Drawing.Point(380, 142)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(13, 13)
        Me.Label31.TabIndex = 568
        Me.Label31.Text = "สี"
        '
        'TxtCar_model
        '
        Me.TxtCar_model.Location = New System.Drawing.Point(107, 138)
        Me.TxtCar_model.MaxLength = 50
        Me.TxtCar_model.Name = "TxtCar_model"
        Me.TxtCar_model.Size = New System.Drawing.Size(219, 20)
        Me.TxtCar_model.TabIndex = 5
        '
        'TxtCar_color
        '
        Me.TxtCar_color.Location = New System.Drawing.Point(497, 138)
        Me.TxtCar_color.MaxLength = 50
        Me.TxtCar_color.Name = "TxtCar_color"
        Me.TxtCar_color.Size = New System.Drawing.Size(219, 20)
        Me.TxtCar_color.TabIndex = 6
        '
        'TxtCar_machineno
        '
        Me.TxtCar_machineno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCar_machineno.Location = New System.Drawing.Point(107, 8)
        Me.TxtCar_machineno.MaxLength = 30
        Me.TxtCar_machineno.Name = "TxtCar_machineno"
        Me.TxtCar_machineno.Size = New System.Drawing.Size(186, 20)
        Me.TxtCar_machineno.TabIndex = 0
        '
        'TxtCar_code
        '
        Me.TxtCar_code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCar_code.Location = New System.Drawing.Point(107, 34)
        Me.TxtCar_code.MaxLength = 15
        Me.TxtCar_code.Name = "TxtCar_code"
        Me.TxtCar_code.Size = New System.Drawing.Size(186, 20)
        Me.TxtCar_code.TabIndex = 1
        '
        'ComboCar_status
        '
        Me.ComboCar_status.FormattingEnabled = True
        Me.ComboCar_status.Items.AddRange(New Object() {"1 = ของใหม่", "2 = ของใช้แล้ว", "3 = ยึด", "4 = ต่อแลก", "5 = ฝากขาย", "6 = อื่นๆ"})
        Me.ComboCar_status.Location = New System.Drawing.Point(497, 216)
        Me.ComboCar_status.Name = "ComboCar_status"
        Me.ComboCar_status.Size = New System.Drawing.Size(219, 21)
        Me.ComboCar_status.TabIndex = 12
        '
        'BtnSeekCar_code
        '
        Me.BtnSeekCar_code.Image = CType(resources.GetObject("BtnSeekCar_code.Image"), System.Drawing.Image)
        Me.BtnSeekCar_code.Location = New System.Drawing.Point(299, 33)
        Me.BtnSeekCar_code.Name = "BtnSeekCar_code"
        Me.BtnSeekCar_code.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCar_code.TabIndex = 567
        Me.BtnSeekCar_code.TabStop = False
        Me.BtnSeekCar_code.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(380, 220)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 566
        Me.Label10.Text = "สถานะ"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 565
        Me.Label9.Text = "รุ่น"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 563
        Me.Label1.Text = "เลขเครื่องยนต์"
        '
        'BtnSeekCar
        '
        Me.BtnSeekCar.Image = CType(resources.GetObject("BtnSeekCar.Image"), System.Drawing.Image)
        Me.BtnSeekCar.Location = New System.Drawing.Point(299, 7)
        Me.BtnSeekCar.Name = "BtnSeekCar"
        Me.BtnSeekCar.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCar.TabIndex = 562
        Me.BtnSeekCar.TabStop = False
        Me.BtnSeekCar.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 564
        Me.Label5.Text = "รหัสประเภท"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.BtnOpenCar_pictpath)
        Me.TabPage2.Controls.Add(Me.TxtCar_pictpath)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.InstallMap)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(830, 504)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "   ที่เก็บแฟ้มรูปภาพ   "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'BtnOpenCar_pictpath
        '
        Me.BtnOpenCar_pictpath.Image = CType(resources.GetObject("BtnOpenCar_pictpath.Image"), System.Drawing.Image)
        Me.BtnOpenCar_pictpath.Location = New System.Drawing.Point(797, 478)
        Me.BtnOpenCar_pictpath.Name = "BtnOpenCar_pictpath"
        Me.BtnOpenCar_pictpath.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenCar_pictpath.TabIndex = 157
        Me.BtnOpenCar_pictpath.TabStop = False
        Me.BtnOpenCar_pictpath.UseVisualStyleBackColor = True
        '
        'TxtCar_pictpath
        '
        Me.TxtCar_pictpath.Location = New System.Drawing.Point(74, 479)
        Me.TxtCar_pictpath.MaxLength = 100
        Me.TxtCar_pictpath.Name = "TxtCar_pictpath"
        Me.TxtCar_pictpath.Size = New System.Drawing.Size(717, 20)
        Me.TxtCar_pictpath.TabIndex = 156
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label32.Location = New System.Drawing.Point(6, 482)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(63, 13)
        Me.Label32.TabIndex = 155
        Me.Label32.Text = "แฟ้มรูปภาพ"
        '
        'InstallMap
        '
        Me.InstallMap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InstallMap.Location = New System.Drawing.Point(6, 2)
        Me.InstallMap.Name = "InstallMap"
        Me.InstallMap.Size = New System.Drawing.Size(818, 468)
        Me.InstallMap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.InstallMap.TabIndex = 154
        Me.InstallMap.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.BtnDeleteitemCaraccs)
        Me.TabPage3.Controls.Add(Me.BtnAdditemCaraccs)
        Me.TabPage3.Controls.Add(Me.GridControlCaraccs)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(830, 504)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "   อุปกรณ์ติดรถ   "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'BtnDeleteitemCaraccs
        '
        Me.BtnDeleteitemCaraccs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemCaraccs.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemCaraccs.Location = New System.Drawing.Point(39, 470)
        Me.BtnDeleteitemCaraccs.Name = "BtnDeleteitemCaraccs"
        Me.BtnDeleteitemCaraccs.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemCaraccs.TabIndex = 403
        Me.BtnDeleteitemCaraccs.TabStop = False
        Me.BtnDeleteitemCaraccs.Text = "-"
        Me.BtnDeleteitemCaraccs.UseVisualStyleBackColor = True
        '
        'BtnAdditemCaraccs
        '
        Me.BtnAdditemCaraccs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemCaraccs.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditemCaraccs.Location = New System.Drawing.Point(6, 470)
        Me.BtnAdditemCaraccs.Name = "BtnAdditemCaraccs"
        Me.BtnAdditemCaraccs.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemCaraccs.TabIndex = 402
        Me.BtnAdditemCaraccs.TabStop = False
        Me.BtnAdditemCaraccs.Text = "+"
        Me.BtnAdditemCaraccs.UseVisualStyleBackColor = True
        '
        'GridControlCaraccs
        '
        '
        'GridControlCaraccs.EmbeddedNavigator
        '
        Me.GridControlCaraccs.EmbeddedNavigator.Name = ""
        Me.GridControlCaraccs.Location = New System.Drawing.Point(6, 6)
        Me.GridControlCaraccs.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlCaraccs.MainView = Me.GridViewCaraccs
        Me.GridControlCaraccs.Name = "GridControlCaraccs"
        Me.GridControlCaraccs.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.BtnPerson, Me.RepositoryItemAccscode})
        Me.GridControlCaraccs.Size = New System.Drawing.Size(810, 454)
        Me.GridControlCaraccs.TabIndex = 401
        Me.GridControlCaraccs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCaraccs})
        '
        'GridViewCaraccs
        '
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewCaraccs.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCaraccs.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCaraccs.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCaraccs.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCaraccs.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCaraccs.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCaraccs.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCaraccs.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCaraccs.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCaraccs.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCaraccs.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCaraccs.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewCaraccs.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCaraccs.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCaraccs.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Accscode, Me.Accsdes, Me.AccsSN, Me.Accscount, Me.Accsquan})
        Me.GridViewCaraccs.GridControl = Me.GridControlCaraccs
        Me.GridViewCaraccs.Name = "GridViewCaraccs"
        Me.GridViewCaraccs.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewCaraccs.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCaraccs.OptionsCustomization.AllowFilter = False
        Me.GridViewCaraccs.OptionsCustomization.AllowGroup = False
        Me.GridViewCaraccs.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewCaraccs.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCaraccs.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCaraccs.OptionsView.ShowGroupPanel = False
        Me.GridViewCaraccs.OptionsView.ShowIndicator = False
        Me.GridViewCaraccs.PaintStyleName = "Office2003"
        '
        'Accscode
        '
        Me.Accscode.Caption = "รหัสอุปกรณ์ติดรถ"
        Me.Accscode.ColumnEdit = Me.RepositoryItemAccscode
        Me.Accscode.FieldName = "Accscode"
        Me.Accscode.Name = "Accscode"
        Me.Accscode.Visible = True
        Me.Accscode.VisibleIndex = 0
        Me.Accscode.Width = 123
        '
        'RepositoryItemAccscode
        '
        Me.RepositoryItemAccscode.AccessibleName = "RepositoryItemAccscode"
        Me.RepositoryItemAccscode.AutoHeight = False
        Me.RepositoryItemAccscode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemAccscode.Name = "RepositoryItemAccscode"
        '
        'Accsdes
        '
        Me.Accsdes.Caption = "รายละเอียด"
        Me.Accsdes.FieldName = "Accsdes"
        Me.Accsdes.Name = "Accsdes"
        Me.Accsdes.Visible = True
        Me.Accsdes.VisibleIndex = 1
        Me.Accsdes.Width = 240
        '
        'AccsSN
        '
        Me.AccsSN.Caption = "S/N"
        Me.AccsSN.FieldName = "AccsSN"
        Me.AccsSN.Name = "AccsSN"
        Me.AccsSN.Visible = True
        Me.AccsSN.VisibleIndex = 2
        Me.AccsSN.Width = 120
        '
        'Accscount
        '
        Me.Accscount.Caption = "หน่วยนับ"
        Me.Accscount.FieldName = "Accscount"
        Me.Accscount.Name = "Accscount"
        Me.Accscount.Visible = True
        Me.Accscount.VisibleIndex = 3
        Me.Accscount.Width = 94
        '
        'Accsquan
        '
        Me.Accsquan.Caption = "จำนวน"
        Me.Accsquan.DisplayFormat.FormatString = "n2"
        Me.Accsquan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Accsquan.FieldName = "Accsquan"
        Me.Accsquan.Name = "Accsquan"
        Me.Accsquan.Visible = True
        Me.Accsquan.VisibleIndex = 4
        Me.Accsquan.Width = 100
        '
        'BtnPerson
        '
        Me.BtnPerson.AutoHeight = False
        Me.BtnPerson.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.BtnPerson.Name = "BtnPerson"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TxtGiveidcardexp)
        Me.TabPage4.Controls.Add(Me.TxtOwnicardexp)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.Label40)
        Me.TabPage4.Controls.Add(Me.TxtGiveidcard)
        Me.TabPage4.Controls.Add(Me.Label41)
        Me.TabPage4.Controls.Add(Me.TxtGivetel)
        Me.TabPage4.Controls.Add(Me.TxtGiveaddr2)
        Me.TabPage4.Controls.Add(Me.TxtGiveaddr1)
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.TxtGivename)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.TxtGivetitle)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.TxtOwnidcard)
        Me.TabPage4.Controls.Add(Me.Label34)
        Me.TabPage4.Controls.Add(Me.TxtOwntel)
        Me.TabPage4.Controls.Add(Me.TxtOwnaddr2)
        Me.TabPage4.Controls.Add(Me.TxtOwnaddr1)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.TxtOwnname)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.TxtOwntitle)
        Me.TabPage4.Controls.Add(Me.TxtPersonoccname)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.TxtPersonocc)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.BtnSeekPersonocc)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(830, 504)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "   ผู้ครอบครอง    "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TxtGiveidcardexp
        '
        Me.TxtGiveidcardexp.Location = New System.Drawing.Point(122, 413)
        Me.TxtGiveidcardexp.Mask = "00/00/0000"
        Me.TxtGiveidcardexp.Name = "TxtGiveidcardexp"
        Me.TxtGiveidcardexp.Size = New System.Drawing.Size(208, 20)
        Me.TxtGiveidcardexp.TabIndex = 15
        Me.TxtGiveidcardexp.ValidatingType = GetType(Date)
        '
        'TxtOwnicardexp
        '
        Me.TxtOwnicardexp.Location = New System.Drawing.Point(122, 224)
        Me.TxtOwnicardexp.Mask = "00/00/0000"
        Me.TxtOwnicardexp.Name = "TxtOwnicardexp"
        Me.TxtOwnicardexp.Size = New System.Drawing.Size(208, 20)
        Me.TxtOwnicardexp.TabIndex = 8
        Me.TxtOwnicardexp.ValidatingType = GetType(Date)
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label39.Location = New System.Drawing.Point(9, 417)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(87, 13)
        Me.Label39.TabIndex = 527
        Me.Label39.Text = "วันที่บัตรหมดอายุ"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label40.Location = New System.Drawing.Point(9, 390)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(96, 13)
        Me.Label40.TabIndex = 525
        Me.Label40.Text = "เลขที่บัตรประชาชน"
        '
        'TxtGiveidcard
        '
        Me.TxtGiveidcard.Location = New System.Drawing.Point(122, 386)
        Me.TxtGiveidcard.MaxLength = 20
        Me.TxtGiveidcard.Name = "TxtGiveidcard"
        Me.TxtGiveidcard.Size = New System.Drawing.Size(208, 20)
        Me.TxtGiveidcard.TabIndex = 14
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label41.Location = New System.Drawing.Point(9, 363)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(72, 13)
        Me.Label41.TabIndex = 523
        Me.Label41.Text = "เบอร์โทรศัพท์"
        '
        'TxtGivetel
        '
        Me.TxtGivetel.Location = New System.Drawing.Point(122, 359)
        Me.TxtGivetel.MaxLength = 50
        Me.TxtGivetel.Name = "TxtGivetel"
        Me.TxtGivetel.Size = New System.Drawing.Size(208, 20)
        Me.TxtGivetel.TabIndex = 13
        '
        'TxtGiveaddr2
        '
        Me.TxtGiveaddr2.Location = New System.Drawing.Point(122, 332)
        Me.TxtGiveaddr2.MaxLength = 100
        Me.TxtGiveaddr2.Name = "TxtGiveaddr2"
        Me.TxtGiveaddr2.Size = New System.Drawing.Size(458, 20)
        Me.TxtGiveaddr2.TabIndex = 12
        '
        'TxtGiveaddr1
        '
        Me.TxtGiveaddr1.Location = New System.Drawing.Point(122, 305)
        Me.TxtGiveaddr1.MaxLength = 100
        Me.TxtGiveaddr1.Name = "TxtGiveaddr1"
        Me.TxtGiveaddr1.Size = New System.Drawing.Size(458, 20)
        Me.TxtGiveaddr1.TabIndex = 11
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label42.Location = New System.Drawing.Point(9, 309)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(27, 13)
        Me.Label42.TabIndex = 521
        Me.Label42.Text = "ที่อยู่"
        '
        'TxtGivename
        '
        Me.TxtGivename.Location = New System.Drawing.Point(122, 278)
        Me.TxtGivename.MaxLength = 100
        Me.TxtGivename.Name = "TxtGivename"
        Me.TxtGivename.Size = New System.Drawing.Size(208, 20)
        Me.TxtGivename.TabIndex = 10
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label37.Location = New System.Drawing.Point(9, 282)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(46, 13)
        Me.Label37.TabIndex = 518
        Me.Label37.Text = "ชื่อผู้ฝาก"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label38.Location = New System.Drawing.Point(9, 255)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(91, 13)
        Me.Label38.TabIndex = 516
        Me.Label38.Text = "คำนำหน้าชื่อผู้ฝาก"
        '
        'TxtGivetitle
        '
        Me.TxtGivetitle.Location = New System.Drawing.Point(122, 251)
        Me.TxtGivetitle.MaxLength = 30
        Me.TxtGivetitle.Name = "TxtGivetitle"
        Me.TxtGivetitle.Size = New System.Drawing.Size(208, 20)
        Me.TxtGivetitle.TabIndex = 9
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label36.Location = New System.Drawing.Point(9, 228)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(87, 13)
        Me.Label36.TabIndex = 514
        Me.Label36.Text = "วันที่บัตรหมดอายุ"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label35.Location = New System.Drawing.Point(9, 201)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 13)
        Me.Label35.TabIndex = 512
        Me.Label35.Text = "เลขที่บัตรประชาชน"
        '
        'TxtOwnidcard
        '
        Me.TxtOwnidcard.Location = New System.Drawing.Point(122, 197)
        Me.TxtOwnidcard.MaxLength = 20
        Me.TxtOwnidcard.Name = "TxtOwnidcard"
        Me.TxtOwnidcard.Size = New System.Drawing.Size(208, 20)
        Me.TxtOwnidcard.TabIndex = 7
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label34.Location = New System.Drawing.Point(9, 174)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(72, 13)
        Me.Label34.TabIndex = 510
        Me.Label34.Text = "เบอร์โทรศัพท์"
        '
        'TxtOwntel
        '
        Me.TxtOwntel.Location = New System.Drawing.Point(122, 170)
        Me.TxtOwntel.MaxLength = 50
        Me.TxtOwntel.Name = "TxtOwntel"
        Me.TxtOwntel.Size = New System.Drawing.Size(208, 20)
        Me.TxtOwntel.TabIndex = 6
        '
        'TxtOwnaddr2
        '
        Me.TxtOwnaddr2.Location = New System.Drawing.Point(122, 143)
        Me.TxtOwnaddr2.MaxLength = 100
        Me.TxtOwnaddr2.Name = "TxtOwnaddr2"
        Me.TxtOwnaddr2.Size = New System.Drawing.Size(458, 20)
        Me.TxtOwnaddr2.TabIndex = 5
        '
        'TxtOwnaddr1
        '
        Me.TxtOwnaddr1.Location = New System.Drawing.Point(122, 116)
        Me.TxtOwnaddr1.MaxLength = 100
        Me.TxtOwnaddr1.Name = "TxtOwnaddr1"
        Me.TxtOwnaddr1.Size = New System.Drawing.Size(458, 20)
        Me.TxtOwnaddr1.TabIndex = 4
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label33.Location = New System.Drawing.Point(9, 120)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(27, 13)
        Me.Label33.TabIndex = 507
        Me.Label33.Text = "ที่อยู่"
        '
        'TxtOwnname
        '
        Me.TxtOwnname.Location = New System.Drawing.Point(122, 89)
        Me.TxtOwnname.MaxLength = 80
        Me.TxtOwnname.Name = "TxtOwnname"
        Me.TxtOwnname.Size = New System.Drawing.Size(208, 20)
        Me.TxtOwnname.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(9, 93)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(66, 13)
        Me.Label30.TabIndex = 482
        Me.Label30.Text = "ชื่อเจ้าของรถ"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(9, 66)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(111, 13)
        Me.Label29.TabIndex = 480
        Me.Label29.Text = "คำนำหน้าชื่อเจ้าของรถ"
        '
        'TxtOwntitle
        '
        Me.TxtOwntitle.Location = New System.Drawing.Point(122, 62)
        Me.TxtOwntitle.MaxLength = 30
        Me.TxtOwntitle.Name = "TxtOwntitle"
        Me.TxtOwntitle.Size = New System.Drawing.Size(208, 20)
        Me.TxtOwntitle.TabIndex = 2
        '
        'TxtPersonoccname
        '
        Me.TxtPersonoccname.Location = New System.Drawing.Point(122, 35)
        Me.TxtPersonoccname.MaxLength = 80
        Me.TxtPersonoccname.Name = "TxtPersonoccname"
        Me.TxtPersonoccname.Size = New System.Drawing.Size(208, 20)
        Me.TxtPersonoccname.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.Location = New System.Drawing.Point(9, 39)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(20, 13)
        Me.Label28.TabIndex = 437
        Me.Label28.Text = "ชื่อ"
        '
        'TxtPersonocc
        '
        Me.TxtPersonocc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersonocc.Location = New System.Drawing.Point(122, 8)
        Me.TxtPersonocc.MaxLength = 20
        Me.TxtPersonocc.Name = "TxtPersonocc"
        Me.TxtPersonocc.Size = New System.Drawing.Size(177, 20)
        Me.TxtPersonocc.TabIndex = 0
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.Location = New System.Drawing.Point(9, 12)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 13)
        Me.Label27.TabIndex = 408
        Me.Label27.Text = "รหัสผู้ครอบครองรถ"
        '
        'BtnSeekPersonocc
        '
        Me.BtnSeekPersonocc.Image = CType(resources.GetObject("BtnSeekPersonocc.Image"), System.Drawing.Image)
        Me.BtnSeekPersonocc.Location = New System.Drawing.Point(306, 7)
        Me.BtnSeekPersonocc.Name = "BtnSeekPersonocc"
        Me.BtnSeekPersonocc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPersonocc.TabIndex = 407
        Me.BtnSeekPersonocc.TabStop = False
        Me.BtnSeekPersonocc.UseVisualStyleBackColor = True
        '
        'Frm_car
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_car"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกหลักทรัพย์ประเภทรถ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtTotalprice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalcost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBroker.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOther_cost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCar_gegis.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCar_gegis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCar_modelyear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFree_cost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCar_cost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.InstallMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControlCaraccs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCaraccs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemAccscode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnPerson, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
