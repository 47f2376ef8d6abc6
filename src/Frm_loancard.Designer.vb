Partial Class Frm_loancard
    Inherits System.Windows.Forms.Form

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_loancard))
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
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BtnDeleteitemlike = New System.Windows.Forms.Button
        Me.BtnAdditemlike = New System.Windows.Forms.Button
        Me.GridControlSecure = New DevExpress.XtraGrid.GridControl
        Me.GridViewSecure = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.SecuID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Secutitle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Secuname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Relations = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.BtnCalitem = New System.Windows.Forms.Button
        Me.BtnAddCard = New System.Windows.Forms.Button
        Me.BtnAdjitemCard = New System.Windows.Forms.Button
        Me.BtnDeleteCard = New System.Windows.Forms.Button
        Me.GridControlCard = New DevExpress.XtraGrid.GridControl
        Me.GridViewCard = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Daypay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.RefNo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Totalday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Loan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Interest = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Loan_pay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Interest_pay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit11 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Loan_remain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Interest_remain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Totalremain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit12 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TxtPersonmoneyname = New System.Windows.Forms.TextBox
        Me.TxtPersonmoneycode = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.BtnSeekPerson = New System.Windows.Forms.Button
        Me.BtnSeekRefdoc = New System.Windows.Forms.Button
        Me.TxtComments = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.ComboPaytype = New System.Windows.Forms.ComboBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.ComboInteresttype = New System.Windows.Forms.ComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.TxtInterestrate = New DevExpress.XtraEditors.CalcEdit
        Me.Label48 = New System.Windows.Forms.Label
        Me.TxtLoanmoney = New DevExpress.XtraEditors.CalcEdit
        Me.Label47 = New System.Windows.Forms.Label
        Me.TxtDown = New DevExpress.XtraEditors.CalcEdit
        Me.Label46 = New System.Windows.Forms.Label
        Me.TxtPrice = New DevExpress.XtraEditors.CalcEdit
        Me.Label45 = New System.Windows.Forms.Label
        Me.TxtAmount = New DevExpress.XtraEditors.CalcEdit
        Me.Label44 = New System.Windows.Forms.Label
        Me.TxtQuan = New DevExpress.XtraEditors.CalcEdit
        Me.Label43 = New System.Windows.Forms.Label
        Me.ComboStgroup = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.ComboCardstatus = New System.Windows.Forms.ComboBox
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.BtnIDCard = New System.Windows.Forms.Button
        Me.TxtSaledes = New System.Windows.Forms.TextBox
        Me.TxtSalecode = New System.Windows.Forms.TextBox
        Me.TxtZonedes = New System.Windows.Forms.TextBox
        Me.TxtZonecode = New System.Windows.Forms.TextBox
        Me.TxtPersonname = New System.Windows.Forms.TextBox
        Me.TxtPersoncode = New System.Windows.Forms.TextBox
        Me.TxtPaytypedes = New System.Windows.Forms.TextBox
        Me.TxtRefproduct = New System.Windows.Forms.TextBox
        Me.TxtArname = New System.Windows.Forms.TextBox
        Me.TxtArtitle = New System.Windows.Forms.TextBox
        Me.TxtContractno = New System.Windows.Forms.TextBox
        Me.TxtIDCard = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.BtnSale = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.BtnZone = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.BtnPerson = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnSeekCard = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlSecure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSecure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtInterestrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLoanmoney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtQuan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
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
        Me.ToolStripDel.Size = New System.Drawing.Size(77, 28)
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
        Me.ToolStripClear.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(84, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5) "
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(99, 28)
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
        Me.ToolStripExit.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'GridView1
        '
        Me.GridView1.Name = "GridView1"
        '
        'GridView2
        '
        Me.GridView2.Name = "GridView2"
        '
        'GridView3
        '
        Me.GridView3.Name = "GridView3"
        '
        'GridView4
        '
        Me.GridView4.Name = "GridView4"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.BtnDeleteitemlike)
        Me.TabPage3.Controls.Add(Me.BtnAdditemlike)
        Me.TabPage3.Controls.Add(Me.GridControlSecure)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(830, 508)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "     ผู้ค้ำประกัน        "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'BtnDeleteitemlike
        '
        Me.BtnDeleteitemlike.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemlike.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemlike.Location = New System.Drawing.Point(39, 475)
        Me.BtnDeleteitemlike.Name = "BtnDeleteitemlike"
        Me.BtnDeleteitemlike.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemlike.TabIndex = 403
        Me.BtnDeleteitemlike.TabStop = False
        Me.BtnDeleteitemlike.Text = "-"
        Me.BtnDeleteitemlike.UseVisualStyleBackColor = True
        '
        'BtnAdditemlike
        '
        Me.BtnAdditemlike.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemlike.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAdditemlike.Location = New System.Drawing.Point(6, 475)
        Me.BtnAdditemlike.Name = "BtnAdditemlike"
        Me.BtnAdditemlike.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemlike.TabIndex = 402
        Me.BtnAdditemlike.TabStop = False
        Me.BtnAdditemlike.Text = "+"
        Me.BtnAdditemlike.UseVisualStyleBackColor = True
        '
        'GridControlSecure
        '
        '
        'GridControlSecure.EmbeddedNavigator
        '
        Me.GridControlSecure.EmbeddedNavigator.Name = ""
        Me.GridControlSecure.Location = New System.Drawing.Point(8, 7)
        Me.GridControlSecure.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlSecure.MainView = Me.GridViewSecure
        Me.GridControlSecure.Name = "GridControlSecure"
        Me.GridControlSecure.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit2})
        Me.GridControlSecure.Size = New System.Drawing.Size(812, 465)
        Me.GridControlSecure.TabIndex = 17
        Me.GridControlSecure.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSecure, Me.GridView5})
        '
        'GridViewSecure
        '
        Me.GridViewSecure.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSecure.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewSecure.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewSecure.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSecure.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSecure.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSecure.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewSecure.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewSecure.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSecure.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSecure.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewSecure.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewSecure.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSecure.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSecure.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSecure.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSecure.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSecure.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSecure.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.Row.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.Row.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewSecure.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSecure.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewSecure.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.SecuID, Me.Secutitle, Me.Secuname, Me.Relations})
        Me.GridViewSecure.GridControl = Me.GridControlSecure
        Me.GridViewSecure.Name = "GridViewSecure"
        Me.GridViewSecure.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewSecure.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewSecure.OptionsCustomization.AllowFilter = False
        Me.GridViewSecure.OptionsCustomization.AllowGroup = False
        Me.GridViewSecure.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewSecure.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewSecure.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewSecure.OptionsView.ShowGroupPanel = False
        Me.GridViewSecure.OptionsView.ShowIndicator = False
        Me.GridViewSecure.PaintStyleName = "Office2003"
        '
        'SecuID
        '
        Me.SecuID.Caption = "รหัสผู้ค้ำ"
        Me.SecuID.ColumnEdit = Me.RepositoryItemButtonEdit2
        Me.SecuID.FieldName = "SecuID"
        Me.SecuID.Name = "SecuID"
        Me.SecuID.Visible = True
        Me.SecuID.VisibleIndex = 0
        Me.SecuID.Width = 113
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'Secutitle
        '
        Me.Secutitle.Caption = "คำนำหน้าชื่อ"
        Me.Secutitle.FieldName = "Secutitle"
        Me.Secutitle.Name = "Secutitle"
        Me.Secutitle.Visible = True
        Me.Secutitle.VisibleIndex = 1
        Me.Secutitle.Width = 117
        '
        'Secuname
        '
        Me.Secuname.Caption = "ชื่อผู้ค้ำประกัน"
        Me.Secuname.FieldName = "Secuname"
        Me.Secuname.Name = "Secuname"
        Me.Secuname.Visible = True
        Me.Secuname.VisibleIndex = 2
        Me.Secuname.Width = 283
        '
        'Relations
        '
        Me.Relations.Caption = "ความสัมพันธ์"
        Me.Relations.FieldName = "Relations"
        Me.Relations.Name = "Relations"
        Me.Relations.Visible = True
        Me.Relations.VisibleIndex = 3
        Me.Relations.Width = 303
        '
        'GridView5
        '
        Me.GridView5.GridControl = Me.GridControlSecure
        Me.GridView5.Name = "GridView5"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.BtnCalitem)
        Me.TabPage2.Controls.Add(Me.BtnAddCard)
        Me.TabPage2.Controls.Add(Me.BtnAdjitemCard)
        Me.TabPage2.Controls.Add(Me.BtnDeleteCard)
        Me.TabPage2.Controls.Add(Me.GridControlCard)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(830, 508)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "    รายละเอียดการ์ด    "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'BtnCalitem
        '
        Me.BtnCalitem.BackColor = System.Drawing.Color.White
        Me.BtnCalitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCalitem.ForeColor = System.Drawing.Color.Black
        Me.BtnCalitem.Image = CType(resources.GetObject("BtnCalitem.Image"), System.Drawing.Image)
        Me.BtnCalitem.Location = New System.Drawing.Point(711, 6)
        Me.BtnCalitem.Name = "BtnCalitem"
        Me.BtnCalitem.Size = New System.Drawing.Size(113, 49)
        Me.BtnCalitem.TabIndex = 551
        Me.BtnCalitem.TabStop = False
        Me.BtnCalitem.Text = "คำนวณงวดการชำระ"
        Me.BtnCalitem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCalitem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCalitem.UseVisualStyleBackColor = False
        '
        'BtnAddCard
        '
        Me.BtnAddCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddCard.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAddCard.Location = New System.Drawing.Point(3, 474)
        Me.BtnAddCard.Name = "BtnAddCard"
        Me.BtnAddCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddCard.TabIndex = 490
        Me.BtnAddCard.TabStop = False
        Me.BtnAddCard.Text = "+"
        Me.BtnAddCard.UseVisualStyleBackColor = True
        '
        'BtnAdjitemCard
        '
        Me.BtnAdjitemCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdjitemCard.ForeColor = System.Drawing.Color.Green
        Me.BtnAdjitemCard.Location = New System.Drawing.Point(69, 474)
        Me.BtnAdjitemCard.Name = "BtnAdjitemCard"
        Me.BtnAdjitemCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdjitemCard.TabIndex = 405
        Me.BtnAdjitemCard.TabStop = False
        Me.BtnAdjitemCard.Text = "i"
        Me.BtnAdjitemCard.UseVisualStyleBackColor = True
        '
        'BtnDeleteCard
        '
        Me.BtnDeleteCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteCard.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteCard.Location = New System.Drawing.Point(36, 474)
        Me.BtnDeleteCard.Name = "BtnDeleteCard"
        Me.BtnDeleteCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteCard.TabIndex = 404
        Me.BtnDeleteCard.TabStop = False
        Me.BtnDeleteCard.Text = "-"
        Me.BtnDeleteCard.UseVisualStyleBackColor = True
        '
        'GridControlCard
        '
        '
        'GridControlCard.EmbeddedNavigator
        '
        Me.GridControlCard.EmbeddedNavigator.Name = ""
        Me.GridControlCard.Location = New System.Drawing.Point(3, 61)
        Me.GridControlCard.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlCard.MainView = Me.GridViewCard
        Me.GridControlCard.Name = "GridControlCard"
        Me.GridControlCard.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemDateEdit2, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit7, Me.RepositoryItemCalcEdit6, Me.RepositoryItemCalcEdit8, Me.RepositoryItemCalcEdit9, Me.RepositoryItemCalcEdit10, Me.RepositoryItemCalcEdit11, Me.RepositoryItemCalcEdit12})
        Me.GridControlCard.Size = New System.Drawing.Size(821, 407)
        Me.GridControlCard.TabIndex = 15
        Me.GridControlCard.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCard, Me.GridView6})
        '
        'GridViewCard
        '
        Me.GridViewCard.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCard.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCard.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewCard.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCard.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCard.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCard.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewCard.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewCard.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCard.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCard.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCard.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCard.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCard.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCard.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCard.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCard.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCard.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCard.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCard.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCard.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewCard.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCard.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCard.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Daypay, Me.RefNo, Me.Totalday, Me.Loan, Me.Interest, Me.Loan_pay, Me.Interest_pay, Me.Loan_remain, Me.Interest_remain, Me.Totalremain})
        Me.GridViewCard.GridControl = Me.GridControlCard
        Me.GridViewCard.Name = "GridViewCard"
        Me.GridViewCard.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewCard.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCard.OptionsCustomization.AllowFilter = False
        Me.GridViewCard.OptionsCustomization.AllowGroup = False
        Me.GridViewCard.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewCard.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCard.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCard.OptionsView.ShowGroupPanel = False
        Me.GridViewCard.OptionsView.ShowIndicator = False
        Me.GridViewCard.PaintStyleName = "Office2003"
        '
        'Item
        '
        Me.Item.Caption = "งวดที่"
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.Visible = True
        Me.Item.VisibleIndex = 0
        Me.Item.Width = 36
        '
        'Daypay
        '
        Me.Daypay.Caption = "วันที่ชำระ"
        Me.Daypay.ColumnEdit = Me.RepositoryItemDateEdit2
        Me.Daypay.FieldName = "Daypay"
        Me.Daypay.Name = "Daypay"
        Me.Daypay.Visible = True
        Me.Daypay.VisibleIndex = 1
        Me.Daypay.Width = 88
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RefNo
        '
        Me.RefNo.Caption = "อ้างถึง"
        Me.RefNo.FieldName = "RefNo"
        Me.RefNo.Name = "RefNo"
        Me.RefNo.Visible = True
        Me.RefNo.VisibleIndex = 2
        Me.RefNo.Width = 77
        '
        'Totalday
        '
        Me.Totalday.Caption = "จำนวนวัน "
        Me.Totalday.ColumnEdit = Me.RepositoryItemCalcEdit5
        Me.Totalday.DisplayFormat.FormatString = "n2"
        Me.Totalday.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Totalday.FieldName = "Totalday"
        Me.Totalday.Name = "Totalday"
        Me.Totalday.Visible = True
        Me.Totalday.VisibleIndex = 3
        Me.Totalday.Width = 58
        '
        'RepositoryItemCalcEdit5
        '
        Me.RepositoryItemCalcEdit5.AutoHeight = False
        Me.RepositoryItemCalcEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit5.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit5.Name = "RepositoryItemCalcEdit5"
        '
        'Loan
        '
        Me.Loan.Caption = "เงินต้น"
        Me.Loan.ColumnEdit = Me.RepositoryItemCalcEdit6
        Me.Loan.DisplayFormat.FormatString = "n2"
        Me.Loan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loan.FieldName = "Loan"
        Me.Loan.Name = "Loan"
        Me.Loan.Visible = True
        Me.Loan.VisibleIndex = 4
        Me.Loan.Width = 79
        '
        'RepositoryItemCalcEdit6
        '
        Me.RepositoryItemCalcEdit6.AutoHeight = False
        Me.RepositoryItemCalcEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit6.Name = "RepositoryItemCalcEdit6"
        '
        'Interest
        '
        Me.Interest.Caption = "ดอกเบี้ย"
        Me.Interest.ColumnEdit = Me.RepositoryItemCalcEdit8
        Me.Interest.DisplayFormat.FormatString = "n2"
        Me.Interest.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interest.FieldName = "Interest"
        Me.Interest.Name = "Interest"
        Me.Interest.Visible = True
        Me.Interest.VisibleIndex = 5
        Me.Interest.Width = 72
        '
        'RepositoryItemCalcEdit8
        '
        Me.RepositoryItemCalcEdit8.AutoHeight = False
        Me.RepositoryItemCalcEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit8.Name = "RepositoryItemCalcEdit8"
        '
        'Loan_pay
        '
        Me.Loan_pay.Caption = "ชำระเงินต้น"
        Me.Loan_pay.ColumnEdit = Me.RepositoryItemCalcEdit10
        Me.Loan_pay.DisplayFormat.FormatString = "n2"
        Me.Loan_pay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loan_pay.FieldName = "Loan_pay"
        Me.Loan_pay.Name = "Loan_pay"
        Me.Loan_pay.Visible = True
        Me.Loan_pay.VisibleIndex = 6
        Me.Loan_pay.Width = 82
        '
        'RepositoryItemCalcEdit10
        '
        Me.RepositoryItemCalcEdit10.AutoHeight = False
        Me.RepositoryItemCalcEdit10.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit10.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit10.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit10.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit10.Name = "RepositoryItemCalcEdit10"
        '
        'Interest_pay
        '
        Me.Interest_pay.Caption = "ชำระดอกเบี้ย"
        Me.Interest_pay.ColumnEdit = Me.RepositoryItemCalcEdit11
        Me.Interest_pay.DisplayFormat.FormatString = "n2"
        Me.Interest_pay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interest_pay.FieldName = "Interest_pay"
        Me.Interest_pay.Name = "Interest_pay"
        Me.Interest_pay.Visible = True
        Me.Interest_pay.VisibleIndex = 7
        '
        'RepositoryItemCalcEdit11
        '
        Me.RepositoryItemCalcEdit11.AutoHeight = False
        Me.RepositoryItemCalcEdit11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit11.Name = "RepositoryItemCalcEdit11"
        '
        'Loan_remain
        '
        Me.Loan_remain.Caption = "เงินต้นคงค้าง"
        Me.Loan_remain.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.Loan_remain.DisplayFormat.FormatString = "n2"
        Me.Loan_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loan_remain.FieldName = "Loan_remain"
        Me.Loan_remain.Name = "Loan_remain"
        Me.Loan_remain.Visible = True
        Me.Loan_remain.VisibleIndex = 8
        Me.Loan_remain.Width = 82
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'Interest_remain
        '
        Me.Interest_remain.Caption = "ดอกเบี้ยคงค้าง"
        Me.Interest_remain.ColumnEdit = Me.RepositoryItemCalcEdit7
        Me.Interest_remain.DisplayFormat.FormatString = "n2"
        Me.Interest_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interest_remain.FieldName = "Interest_remain"
        Me.Interest_remain.Name = "Interest_remain"
        Me.Interest_remain.Visible = True
        Me.Interest_remain.VisibleIndex = 9
        Me.Interest_remain.Width = 76
        '
        'RepositoryItemCalcEdit7
        '
        Me.RepositoryItemCalcEdit7.AutoHeight = False
        Me.RepositoryItemCalcEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit7.Name = "RepositoryItemCalcEdit7"
        '
        'Totalremain
        '
        Me.Totalremain.Caption = "คงค้างทั้งสิ้น"
        Me.Totalremain.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.Totalremain.DisplayFormat.FormatString = "n2"
        Me.Totalremain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Totalremain.FieldName = "Totalremain"
        Me.Totalremain.Name = "Totalremain"
        Me.Totalremain.Visible = True
        Me.Totalremain.VisibleIndex = 10
        Me.Totalremain.Width = 94
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'RepositoryItemCalcEdit9
        '
        Me.RepositoryItemCalcEdit9.AutoHeight = False
        Me.RepositoryItemCalcEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.Name = "RepositoryItemCalcEdit9"
        '
        'RepositoryItemCalcEdit12
        '
        Me.RepositoryItemCalcEdit12.AutoHeight = False
        Me.RepositoryItemCalcEdit12.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit12.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit12.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit12.Name = "RepositoryItemCalcEdit12"
        '
        'GridView6
        '
        Me.GridView6.GridControl = Me.GridControlCard
        Me.GridView6.Name = "GridView6"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TxtPersonmoneyname)
        Me.TabPage1.Controls.Add(Me.TxtPersonmoneycode)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.BtnSeekPerson)
        Me.TabPage1.Controls.Add(Me.BtnSeekRefdoc)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.ComboPaytype)
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.ComboInteresttype)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.TxtInterestrate)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.TxtLoanmoney)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.TxtDown)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.TxtPrice)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.TxtAmount)
        Me.TabPage1.Controls.Add(Me.Label44)
        Me.TabPage1.Controls.Add(Me.TxtQuan)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.ComboStgroup)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.ComboCardstatus)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.BtnIDCard)
        Me.TabPage1.Controls.Add(Me.TxtSaledes)
        Me.TabPage1.Controls.Add(Me.TxtSalecode)
        Me.TabPage1.Controls.Add(Me.TxtZonedes)
        Me.TabPage1.Controls.Add(Me.TxtZonecode)
        Me.TabPage1.Controls.Add(Me.TxtPersonname)
        Me.TabPage1.Controls.Add(Me.TxtPersoncode)
        Me.TabPage1.Controls.Add(Me.TxtPaytypedes)
        Me.TabPage1.Controls.Add(Me.TxtRefproduct)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtContractno)
        Me.TabPage1.Controls.Add(Me.TxtIDCard)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.BtnSale)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.BtnZone)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.BtnPerson)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.BtnSeekCard)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(830, 508)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "       การ์ดเงินกู้       "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TxtPersonmoneyname
        '
        Me.TxtPersonmoneyname.Location = New System.Drawing.Point(403, 330)
        Me.TxtPersonmoneyname.MaxLength = 80
        Me.TxtPersonmoneyname.Name = "TxtPersonmoneyname"
        Me.TxtPersonmoneyname.Size = New System.Drawing.Size(402, 20)
        Me.TxtPersonmoneyname.TabIndex = 25
        '
        'TxtPersonmoneycode
        '
        Me.TxtPersonmoneycode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersonmoneycode.Location = New System.Drawing.Point(115, 330)
        Me.TxtPersonmoneycode.MaxLength = 15
        Me.TxtPersonmoneycode.Name = "TxtPersonmoneycode"
        Me.TxtPersonmoneycode.Size = New System.Drawing.Size(147, 20)
        Me.TxtPersonmoneycode.TabIndex = 24
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(328, 334)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 13)
        Me.Label23.TabIndex = 552
        Me.Label23.Text = "ชื่อผู้ออกเงินกู้"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.Location = New System.Drawing.Point(10, 334)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 13)
        Me.Label27.TabIndex = 551
        Me.Label27.Text = "รหัสผู้ออกเงินกู้"
        '
        'BtnSeekPerson
        '
        Me.BtnSeekPerson.Image = CType(resources.GetObject("BtnSeekPerson.Image"), System.Drawing.Image)
        Me.BtnSeekPerson.Location = New System.Drawing.Point(269, 329)
        Me.BtnSeekPerson.Name = "BtnSeekPerson"
        Me.BtnSeekPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPerson.TabIndex = 550
        Me.BtnSeekPerson.TabStop = False
        Me.BtnSeekPerson.UseVisualStyleBackColor = True
        '
        'BtnSeekRefdoc
        '
        Me.BtnSeekRefdoc.Image = CType(resources.GetObject("BtnSeekRefdoc.Image"), System.Drawing.Image)
        Me.BtnSeekRefdoc.Location = New System.Drawing.Point(269, 118)
        Me.BtnSeekRefdoc.Name = "BtnSeekRefdoc"
        Me.BtnSeekRefdoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekRefdoc.TabIndex = 545
        Me.BtnSeekRefdoc.TabStop = False
        Me.BtnSeekRefdoc.UseVisualStyleBackColor = True
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(115, 356)
        Me.TxtComments.MaxLength = 100
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(461, 20)
        Me.TxtComments.TabIndex = 26
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 359)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 13)
        Me.Label22.TabIndex = 544
        Me.Label22.Text = "หมายเหตุ"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(10, 229)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 13)
        Me.Label21.TabIndex = 542
        Me.Label21.Text = "ชนิดการชำระ"
        '
        'ComboPaytype
        '
        Me.ComboPaytype.FormattingEnabled = True
        Me.ComboPaytype.Items.AddRange(New Object() {"1 = มาชำระเอง", "2 = เก็บที่บ้าน", "3 = เก็บที่ทำงาน", "4 = เก็บผู้ค้ำ", "5 = ผ่านธนาคาร", "6 = อื่น ๆ"})
        Me.ComboPaytype.Location = New System.Drawing.Point(115, 226)
        Me.ComboPaytype.Name = "ComboPaytype"
        Me.ComboPaytype.Size = New System.Drawing.Size(181, 21)
        Me.ComboPaytype.TabIndex = 16
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label50.Location = New System.Drawing.Point(316, 203)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(83, 13)
        Me.Label50.TabIndex = 512
        Me.Label50.Text = "อัตราดอกเบี้ยต่อ"
        '
        'ComboInteresttype
        '
        Me.ComboInteresttype.FormattingEnabled = True
        Me.ComboInteresttype.Items.AddRange(New Object() {"1 = วัน", "2 = เดือน"})
        Me.ComboInteresttype.Location = New System.Drawing.Point(403, 199)
        Me.ComboInteresttype.Name = "ComboInteresttype"
        Me.ComboInteresttype.Size = New System.Drawing.Size(173, 21)
        Me.ComboInteresttype.TabIndex = 14
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label49.Location = New System.Drawing.Point(10, 203)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(70, 13)
        Me.Label49.TabIndex = 510
        Me.Label49.Text = "อัตราดอกเบี้ย"
        '
        'TxtInterestrate
        '
        Me.TxtInterestrate.Location = New System.Drawing.Point(115, 200)
        Me.TxtInterestrate.Name = "TxtInterestrate"
        Me.TxtInterestrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtInterestrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtInterestrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtInterestrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInterestrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtInterestrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInterestrate.Properties.Mask.EditMask = "n2"
        Me.TxtInterestrate.Size = New System.Drawing.Size(181, 20)
        Me.TxtInterestrate.TabIndex = 13
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label48.Location = New System.Drawing.Point(359, 176)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(40, 13)
        Me.Label48.TabIndex = 508
        Me.Label48.Text = "เงินต้น"
        '
        'TxtLoanmoney
        '
        Me.TxtLoanmoney.Location = New System.Drawing.Point(403, 173)
        Me.TxtLoanmoney.Name = "TxtLoanmoney"
        Me.TxtLoanmoney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLoanmoney.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtLoanmoney.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtLoanmoney.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoanmoney.Properties.EditFormat.FormatString = "n2"
        Me.TxtLoanmoney.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoanmoney.Properties.Mask.EditMask = "n2"
        Me.TxtLoanmoney.Size = New System.Drawing.Size(173, 20)
        Me.TxtLoanmoney.TabIndex = 12
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label47.Location = New System.Drawing.Point(10, 177)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(51, 13)
        Me.Label47.TabIndex = 506
        Me.Label47.Text = "เงินดาวน์"
        '
        'TxtDown
        '
        Me.TxtDown.Location = New System.Drawing.Point(115, 174)
        Me.TxtDown.Name = "TxtDown"
        Me.TxtDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDown.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDown.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtDown.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDown.Properties.EditFormat.FormatString = "n2"
        Me.TxtDown.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDown.Properties.Mask.EditMask = "n2"
        Me.TxtDown.Size = New System.Drawing.Size(181, 20)
        Me.TxtDown.TabIndex = 11
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label46.Location = New System.Drawing.Point(339, 150)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(60, 13)
        Me.Label46.TabIndex = 504
        Me.Label46.Text = "ราคาตั้งขาย"
        '
        'TxtPrice
        '
        Me.TxtPrice.Location = New System.Drawing.Point(403, 147)
        Me.TxtPrice.Name = "TxtPrice"
        Me.TxtPrice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPrice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPrice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPrice.Properties.EditFormat.FormatString = "n2"
        Me.TxtPrice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPrice.Properties.Mask.EditMask = "n2"
        Me.TxtPrice.Size = New System.Drawing.Size(173, 20)
        Me.TxtPrice.TabIndex = 10
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label45.Location = New System.Drawing.Point(10, 150)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(46, 13)
        Me.Label45.TabIndex = 502
        Me.Label45.Text = "ราคา/@"
        '
        'TxtAmount
        '
        Me.TxtAmount.Location = New System.Drawing.Point(115, 147)
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtAmount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtAmount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtAmount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAmount.Properties.EditFormat.FormatString = "n2"
        Me.TxtAmount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAmount.Properties.Mask.EditMask = "n2"
        Me.TxtAmount.Size = New System.Drawing.Size(181, 20)
        Me.TxtAmount.TabIndex = 9
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label44.Location = New System.Drawing.Point(359, 127)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(40, 13)
        Me.Label44.TabIndex = 500
        Me.Label44.Text = "จำนวน"
        '
        'TxtQuan
        '
        Me.TxtQuan.Location = New System.Drawing.Point(403, 121)
        Me.TxtQuan.Name = "TxtQuan"
        Me.TxtQuan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtQuan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtQuan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtQuan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtQuan.Properties.EditFormat.FormatString = "n2"
        Me.TxtQuan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtQuan.Properties.Mask.EditMask = "n2"
        Me.TxtQuan.Size = New System.Drawing.Size(173, 20)
        Me.TxtQuan.TabIndex = 8
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label43.Location = New System.Drawing.Point(346, 97)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(53, 13)
        Me.Label43.TabIndex = 498
        Me.Label43.Text = "กลุ่มสินค้า"
        '
        'ComboStgroup
        '
        Me.ComboStgroup.FormattingEnabled = True
        Me.ComboStgroup.Items.AddRange(New Object() {"1 = เครื่องใช้ไฟฟ้า", "2 = รถ", "3 = อสังหาริมทรัพย์", "4 = อื่น ๆ"})
        Me.ComboStgroup.Location = New System.Drawing.Point(403, 94)
        Me.ComboStgroup.Name = "ComboStgroup"
        Me.ComboStgroup.Size = New System.Drawing.Size(173, 21)
        Me.ComboStgroup.TabIndex = 6
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label42.Location = New System.Drawing.Point(10, 97)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(63, 13)
        Me.Label42.TabIndex = 496
        Me.Label42.Text = "สถานะการ์ด"
        '
        'ComboCardstatus
        '
        Me.ComboCardstatus.FormattingEnabled = True
        Me.ComboCardstatus.Items.AddRange(New Object() {"1 = กำลังผ่อนชำระ", "2 = ปิดบัญชี", "3 = ปิดบัญชี ดำเนินคดี", "4 = ติดตาม", "5 = หนี้สูญ", "6 = อื่น ๆ", "7 = ยกเลิก"})
        Me.ComboCardstatus.Location = New System.Drawing.Point(115, 93)
        Me.ComboCardstatus.Name = "ComboCardstatus"
        Me.ComboCardstatus.Size = New System.Drawing.Size(181, 21)
        Me.ComboCardstatus.TabIndex = 5
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = Nothing
        Me.TxtDays.Location = New System.Drawing.Point(403, 15)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(173, 20)
        Me.TxtDays.TabIndex = 1
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(269, 14)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 491
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'BtnIDCard
        '
        Me.BtnIDCard.Image = CType(resources.GetObject("BtnIDCard.Image"), System.Drawing.Image)
        Me.BtnIDCard.Location = New System.Drawing.Point(269, 39)
        Me.BtnIDCard.Name = "BtnIDCard"
        Me.BtnIDCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnIDCard.TabIndex = 489
        Me.BtnIDCard.TabStop = False
        Me.BtnIDCard.UseVisualStyleBackColor = True
        '
        'TxtSaledes
        '
        Me.TxtSaledes.Location = New System.Drawing.Point(403, 304)
        Me.TxtSaledes.MaxLength = 80
        Me.TxtSaledes.Name = "TxtSaledes"
        Me.TxtSaledes.Size = New System.Drawing.Size(402, 20)
        Me.TxtSaledes.TabIndex = 23
        '
        'TxtSalecode
        '
        Me.TxtSalecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSalecode.Location = New System.Drawing.Point(115, 304)
        Me.TxtSalecode.MaxLength = 15
        Me.TxtSalecode.Name = "TxtSalecode"
        Me.TxtSalecode.Size = New System.Drawing.Size(147, 20)
        Me.TxtSalecode.TabIndex = 22
        '
        'TxtZonedes
        '
        Me.TxtZonedes.Location = New System.Drawing.Point(403, 278)
        Me.TxtZonedes.MaxLength = 100
        Me.TxtZonedes.Name = "TxtZonedes"
        Me.TxtZonedes.Size = New System.Drawing.Size(402, 20)
        Me.TxtZonedes.TabIndex = 21
        '
        'TxtZonecode
        '
        Me.TxtZonecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtZonecode.Location = New System.Drawing.Point(115, 279)
        Me.TxtZonecode.MaxLength = 15
        Me.TxtZonecode.Name = "TxtZonecode"
        Me.TxtZonecode.Size = New System.Drawing.Size(147, 20)
        Me.TxtZonecode.TabIndex = 20
        '
        'TxtPersonname
        '
        Me.TxtPersonname.Location = New System.Drawing.Point(403, 253)
        Me.TxtPersonname.MaxLength = 80
        Me.TxtPersonname.Name = "TxtPersonname"
        Me.TxtPersonname.Size = New System.Drawing.Size(402, 20)
        Me.TxtPersonname.TabIndex = 19
        '
        'TxtPersoncode
        '
        Me.TxtPersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncode.Location = New System.Drawing.Point(115, 253)
        Me.TxtPersoncode.MaxLength = 15
        Me.TxtPersoncode.Name = "TxtPersoncode"
        Me.TxtPersoncode.Size = New System.Drawing.Size(147, 20)
        Me.TxtPersoncode.TabIndex = 18
        '
        'TxtPaytypedes
        '
        Me.TxtPaytypedes.Location = New System.Drawing.Point(403, 226)
        Me.TxtPaytypedes.MaxLength = 80
        Me.TxtPaytypedes.Name = "TxtPaytypedes"
        Me.TxtPaytypedes.Size = New System.Drawing.Size(402, 20)
        Me.TxtPaytypedes.TabIndex = 17
        '
        'TxtRefproduct
        '
        Me.TxtRefproduct.Location = New System.Drawing.Point(115, 120)
        Me.TxtRefproduct.MaxLength = 20
        Me.TxtRefproduct.Name = "TxtRefproduct"
        Me.TxtRefproduct.Size = New System.Drawing.Size(147, 20)
        Me.TxtRefproduct.TabIndex = 7
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(403, 68)
        Me.TxtArname.MaxLength = 80
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(402, 20)
        Me.TxtArname.TabIndex = 4
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(115, 67)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(181, 20)
        Me.TxtArtitle.TabIndex = 3
        '
        'TxtContractno
        '
        Me.TxtContractno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtContractno.Location = New System.Drawing.Point(115, 15)
        Me.TxtContractno.MaxLength = 20
        Me.TxtContractno.Name = "TxtContractno"
        Me.TxtContractno.Size = New System.Drawing.Size(147, 20)
        Me.TxtContractno.TabIndex = 0
        '
        'TxtIDCard
        '
        Me.TxtIDCard.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIDCard.Location = New System.Drawing.Point(115, 41)
        Me.TxtIDCard.MaxLength = 20
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(147, 20)
        Me.TxtIDCard.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(320, 308)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 13)
        Me.Label7.TabIndex = 485
        Me.Label7.Text = "ชื่อพนักงานขาย"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 308)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 13)
        Me.Label13.TabIndex = 483
        Me.Label13.Text = "รหัสพนักงานขาย"
        '
        'BtnSale
        '
        Me.BtnSale.Image = CType(resources.GetObject("BtnSale.Image"), System.Drawing.Image)
        Me.BtnSale.Location = New System.Drawing.Point(269, 303)
        Me.BtnSale.Name = "BtnSale"
        Me.BtnSale.Size = New System.Drawing.Size(27, 23)
        Me.BtnSale.TabIndex = 482
        Me.BtnSale.TabStop = False
        Me.BtnSale.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(338, 282)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 480
        Me.Label2.Text = "รายละเอียด"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 282)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 13)
        Me.Label6.TabIndex = 478
        Me.Label6.Text = "รหัสเขตการเก็บเงิน"
        '
        'BtnZone
        '
        Me.BtnZone.Image = CType(resources.GetObject("BtnZone.Image"), System.Drawing.Image)
        Me.BtnZone.Location = New System.Drawing.Point(269, 277)
        Me.BtnZone.Name = "BtnZone"
        Me.BtnZone.Size = New System.Drawing.Size(27, 23)
        Me.BtnZone.TabIndex = 477
        Me.BtnZone.TabStop = False
        Me.BtnZone.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(301, 257)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(98, 13)
        Me.Label25.TabIndex = 473
        Me.Label25.Text = "ชื่อพนักงานเก็บเงิน"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.Location = New System.Drawing.Point(10, 257)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(104, 13)
        Me.Label26.TabIndex = 471
        Me.Label26.Text = "รหัสพนักงานเก็บเงิน"
        '
        'BtnPerson
        '
        Me.BtnPerson.Image = CType(resources.GetObject("BtnPerson.Image"), System.Drawing.Image)
        Me.BtnPerson.Location = New System.Drawing.Point(269, 252)
        Me.BtnPerson.Name = "BtnPerson"
        Me.BtnPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnPerson.TabIndex = 470
        Me.BtnPerson.TabStop = False
        Me.BtnPerson.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(338, 229)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 13)
        Me.Label24.TabIndex = 468
        Me.Label24.Text = "รายละเอียด"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 123)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 13)
        Me.Label10.TabIndex = 439
        Me.Label10.Text = "รายละเอียดสินค้า"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(331, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 438
        Me.Label9.Text = "ชื่อผู้ทำสัญญา"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(10, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 436
        Me.Label8.Text = "คำนำหน้าชื่อ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(332, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 434
        Me.Label3.Text = "วันที่ทำสัญญา"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 405
        Me.Label1.Text = "เลขที่สัญญา"
        '
        'BtnSeekCard
        '
        Me.BtnSeekCard.Image = CType(resources.GetObject("BtnSeekCard.Image"), System.Drawing.Image)
        Me.BtnSeekCard.Location = New System.Drawing.Point(298, 14)
        Me.BtnSeekCard.Name = "BtnSeekCard"
        Me.BtnSeekCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCard.TabIndex = 401
        Me.BtnSeekCard.TabStop = False
        Me.BtnSeekCard.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 13)
        Me.Label5.TabIndex = 409
        Me.Label5.Text = "รหัสลูกหนี้"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(2, 34)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(838, 534)
        Me.TabControl1.TabIndex = 400
        '
        'Frm_loancard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_loancard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการ์ดลูกหนี้เงินกู้"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControlSecure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSecure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GridControlCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtInterestrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLoanmoney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtQuan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
